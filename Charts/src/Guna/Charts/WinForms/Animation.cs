using System.ComponentModel;
using System.Globalization;
using System.Text;
using Guna.Charts.WinForms.Design;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// How long, in milliseconds, the chart takes to draw its datasets; 0 draws them at once.
    /// </summary>
    [TypeConverter(typeof(AnimationConverter))]
    public class Animation : ChartElement, IGunaChartObject
    {
        private int duration = 1000;

        public int Duration
        {
            get { return duration; }
            set { SetValue(ref duration, value); }
        }

        /// <summary>
        /// The text the property grid shows, which TryParse reads back.
        /// </summary>
        public override string ToString()
        {
            return Duration.ToString(CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// Reads a duration of zero or more; returns null for any other text.
        /// </summary>
        public static Animation TryParse(string text, CultureInfo culture)
        {
            int value;

            if (!int.TryParse((text ?? string.Empty).Trim(), NumberStyles.Integer, culture ?? CultureInfo.CurrentCulture, out value) || value < 0)
                return null;

            return new Animation { Duration = value };
        }

        public void ToString(StringBuilder builder)
        {
            builder.BeginObject().AppendProperty(ConfigKeys.Duration, Duration).EndObject();
        }
    }
}
