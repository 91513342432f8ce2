using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Globalization;
using System.Windows.Forms;
using Guna.Charts.WinForms.Design;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// The font of a chart text. JsonWriter writes it as three properties, family, size and
    /// style; the size is written as it is, as the page's font size.
    /// </summary>
    [TypeConverter(typeof(ChartFontConverter))]
    [Editor(typeof(ChartPropertyEditor), typeof(UITypeEditor))]
    public class ChartFont : ChartElement
    {
        private string fontName = Control.DefaultFont.Name;
        private int size = 9;
        private ChartFontStyle style;

        public string FontName
        {
            get { return fontName; }
            set { SetValue(ref fontName, value); }
        }

        public int Size
        {
            get { return size; }
            set { SetValue(ref size, value); }
        }

        public ChartFontStyle Style
        {
            get { return style; }
            set { SetValue(ref style, value); }
        }

        /// <summary>
        /// The text the property grid shows, e.g. "Arial, 12, Bold", which TryParse reads back.
        /// </summary>
        public override string ToString()
        {
            return string.Join(PartSeparator(CultureInfo.CurrentCulture), FontName, Size.ToString(CultureInfo.CurrentCulture), Style);
        }

        /// <summary>
        /// Reads a family, a size and a style; returns null for text that does not hold all three.
        /// </summary>
        public static ChartFont TryParse(string text, CultureInfo culture)
        {
            string[] parts = SplitParts(text, culture);
            int size;
            ChartFontStyle style;

            if (parts.Length != 3 || parts[0].Length == 0
                || !int.TryParse(parts[1], NumberStyles.Integer, culture ?? CultureInfo.CurrentCulture, out size)
                || !Enum.TryParse(parts[2], true, out style) || !Enum.IsDefined(typeof(ChartFontStyle), style))
            {
                return null;
            }

            return new ChartFont { FontName = parts[0], Size = size, Style = style };
        }

        /// <summary>
        /// A new font with the settings of the given one, or null when none is given.
        /// </summary>
        public static ChartFont TryParse(ChartFont font)
        {
            return font == null ? null : new ChartFont { FontName = font.FontName, Size = font.Size, Style = font.Style };
        }
    }
}
