using System.Text;

namespace Guna.Charts.WinForms
{
    public class Tooltips : ChartElement, IGunaChartObject
    {
        private bool enabled = true;
        private ChartFont titleFont;
        private ChartFont bodyFont;

        public Tooltips()
        {
            TitleFont = new ChartFont { Style = ChartFontStyle.Bold };
            BodyFont = new ChartFont();
        }

        public bool Enabled
        {
            get { return enabled; }
            set { SetValue(ref enabled, value); }
        }

        public ChartFont TitleFont
        {
            get { return titleFont; }
            set { SetValue(ref titleFont, value); }
        }

        public ChartFont BodyFont
        {
            get { return bodyFont; }
            set { SetValue(ref bodyFont, value); }
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Enabled, Enabled).AppendSeparator().AppendProperty(ConfigKeys.TitleFont, TitleFont).AppendSeparator().AppendProperty(ConfigKeys.BodyFont, BodyFont).EndObject();
        }
    }
}
