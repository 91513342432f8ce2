/*
 * Reads designer-typed text as a BubblePoint made of an X value, a Y value and a radius, and keeps
 * the object expandable in a property grid. The text is trimmed and split on a separator that
 * depends on the culture. The first three parts are each parsed as a double in that culture, and
 * any failure hands the value to the base converter.
 */
using System;
using System.ComponentModel;
using System.Globalization;

namespace Guna.Charts.WinForms.Design
{
    public class BubblePointConverter : ExpandableObjectConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
        {
            return sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
        }

        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            var text = value as string;
            if (text == null)
            {
                return base.ConvertFrom(context, culture, value);
            }
            string trimmed = text.Trim();
            // Blank or whitespace-only text goes to the base converter instead of being parsed.
            if (trimmed.Length == 0)
            {
                return base.ConvertFrom(context, culture, value);
            }
            if (culture == null)
            {
                // A null culture falls back to the current culture, so the separator and the
                // number formats are still defined.
                culture = CultureInfo.CurrentCulture;
            }
            // Parts are split on the given culture's list separator joined with a further
            // suffix.
            string[] separator = new string[] { culture.TextInfo.ListSeparator + Module.DecipherText("16", "66") };
            // Empty entries are kept, so a doubled separator produces an empty part that fails
            // parsing, and parts past the third are ignored.
            string[] parts = trimmed.Split(separator, StringSplitOptions.None);
            double x, y, r;
            // Fewer than three parts, or any part that fails to read as a number, hands the
            // original, untrimmed value to the standard conversion.
            if (parts.Length < 3)
            {
                return base.ConvertFrom(context, culture, value);
            }
            if (!double.TryParse(parts[0], NumberStyles.Float | NumberStyles.AllowThousands, culture, out x))
            {
                return base.ConvertFrom(context, culture, value);
            }
            if (!double.TryParse(parts[1], NumberStyles.Float | NumberStyles.AllowThousands, culture, out y))
            {
                return base.ConvertFrom(context, culture, value);
            }
            if (!double.TryParse(parts[2], NumberStyles.Float | NumberStyles.AllowThousands, culture, out r))
            {
                return base.ConvertFrom(context, culture, value);
            }
            return new BubblePoint(x, y, r);
        }
    }
}
