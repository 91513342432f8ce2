using System.ComponentModel;
using System.Text;
using Guna.Charts.Interfaces;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// A bar dataset of labelled points, written with its chart type, label and points.
    /// </summary>
    public class GunaBarDataset : ChartElement, IGunaDataset
    {
        private string label;

        public GunaBarDataset()
        {
            DataPoints = new ChartElementCollection<LPoint>();
            DataPoints.Invalidated += OnElementInvalidated;
        }

        public string Label
        {
            get { return label; }
            set { SetValue(ref label, value); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ChartElementCollection<LPoint> DataPoints { get; }

        [Browsable(false)]
        public GunaChart TargetChart { get; set; }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.DatasetKeys.Type, ConfigKeys.Bar).AppendSeparator().AppendProperty(ConfigKeys.DatasetKeys.Label, Label).AppendSeparator().AppendProperty(ConfigKeys.DatasetKeys.Data, DataPoints).EndObject();
        }
    }
}
