using System.Text;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The chart's title, shown above it when Display is on.
    /// </summary>
    public class Title : ChartElement, IGunaChartObject
    {
        private bool display;
        private string text = string.Empty;
        private ChartFont font;

        public Title()
        {
            Font = new ChartFont();
        }

        public bool Display
        {
            get { return display; }
            set { SetValue(ref display, value); }
        }

        public string Text
        {
            get { return text; }
            set { SetValue(ref text, value); }
        }

        public ChartFont Font
        {
            get { return font; }
            set { SetValue(ref font, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Display, Display).AppendSeparator().AppendProperty(ConfigKeys.Text, Text).AppendSeparator().AppendProperty(ConfigKeys.Font, Font).EndObject();
        }
    }
}
