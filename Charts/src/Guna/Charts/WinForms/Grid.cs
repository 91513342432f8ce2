using System.Drawing;
using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The grid lines of an axis.
    /// </summary>
    public class Grid : ChartElement, IGunaChartObject
    {
        private bool display = true;
        private Color color = Color.FromArgb(25, 0, 0, 0);

        public bool Display
        {
            get { return display; }
            set { SetValue(ref display, value); }
        }

        public Color Color
        {
            get { return color; }
            set { SetValue(ref color, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Display, Display).AppendSeparator().AppendProperty(ConfigKeys.Color, Color).EndObject();
        }
    }
}
