using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The labels around a radial axis.
    /// </summary>
    public class PointLabel : ChartElement, IGunaChartObject
    {
        private ChartFont font;

        public PointLabel()
        {
            Font = new ChartFont();
        }

        public ChartFont Font
        {
            get { return font; }
            set { SetValue(ref font, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Font, Font).EndObject();
        }
    }
}
