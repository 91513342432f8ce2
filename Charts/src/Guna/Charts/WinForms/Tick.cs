using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The tick labels of an axis; a value axis starts at zero unless BeginAtZero is turned off.
    /// </summary>
    public class Tick : ChartElement, IGunaChartObject
    {
        private ChartFont font;
        private bool beginAtZero = true;

        public Tick()
        {
            Font = new ChartFont();
        }

        public ChartFont Font
        {
            get { return font; }
            set { SetValue(ref font, value); }
        }

        public bool BeginAtZero
        {
            get { return beginAtZero; }
            set { SetValue(ref beginAtZero, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Font, Font).AppendSeparator().AppendProperty(ConfigKeys.BeginAtZero, BeginAtZero).EndObject();
        }
    }
}
