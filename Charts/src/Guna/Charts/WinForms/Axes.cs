using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// An axis of the chart: its grid lines, its ticks and, on a radial axis, its point labels.
    /// JsonWriter writes it inside brackets, as an array of one axis.
    /// </summary>
    public class Axes : ChartElement, IGunaChartObject
    {
        private Grid gridLines;
        private Tick ticks;
        private PointLabel pointLabels;

        public Axes()
        {
            GridLines = new Grid();
            Ticks = new Tick();
            PointLabels = new PointLabel();
        }

        public Grid GridLines
        {
            get { return gridLines; }
            set { SetValue(ref gridLines, value); }
        }

        public Tick Ticks
        {
            get { return ticks; }
            set { SetValue(ref ticks, value); }
        }

        public PointLabel PointLabels
        {
            get { return pointLabels; }
            set { SetValue(ref pointLabels, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.GridLines, GridLines).AppendSeparator().AppendProperty(ConfigKeys.Ticks, Ticks).AppendSeparator().AppendProperty(ConfigKeys.PointLabels, PointLabels).EndObject();
        }
    }
}
