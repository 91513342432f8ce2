using System.Text;

namespace Guna.Charts.WinForms
{
    public class Legend : ChartElement, IGunaChartObject
    {
        private bool display = true;
        private ChartFont labelFont;

        public Legend()
        {
            LabelFont = new ChartFont();
        }

        public bool Display
        {
            get { return display; }
            set { SetValue(ref display, value); }
        }

        public ChartFont LabelFont
        {
            get { return labelFont; }
            set { SetValue(ref labelFont, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Display, Display).AppendSeparator().BeginObject(ConfigKeys.Labels).AppendProperty(ConfigKeys.Font, LabelFont).EndObject().EndObject();
        }
    }
}
