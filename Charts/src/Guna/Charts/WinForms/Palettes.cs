using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Text;
using Guna.Charts.WinForms.Design;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The colours given in turn to datasets that have none of their own, written as a list.
    /// </summary>
    [Editor(typeof(ChartPropertyEditor), typeof(UITypeEditor))]
    public class Palettes : ChartElement, IGunaChartObject
    {
        private Color[] colors = new Color[]
        {
            Color.FromArgb(54, 162, 235),
            Color.FromArgb(255, 99, 132),
            Color.FromArgb(255, 159, 64),
            Color.FromArgb(255, 205, 86),
            Color.FromArgb(75, 192, 192),
            Color.FromArgb(153, 102, 255),
            Color.FromArgb(201, 203, 207)
        };

        public Color[] Colors
        {
            get { return colors; }
            set { SetValue(ref colors, value); }
        }

        /// <summary>
        /// A new palette with a copy of the given one's colours, or null when none is given.
        /// </summary>
        public static Palettes TryParse(Palettes palettes)
        {
            return palettes == null ? null : new Palettes { Colors = (Color[])palettes.Colors?.Clone() };
        }

        public void ToString(StringBuilder builder)
        {
            builder.AppendValue(Colors);
        }
    }
}
