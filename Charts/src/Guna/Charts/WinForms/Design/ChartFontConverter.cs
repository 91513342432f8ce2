/*
 * Lets the property grid turn typed text into a ChartFont while still showing the font's
 * sub-properties as an expandable node. Text that ChartFont.TryParse rejects by returning null,
 * and any value that is not a string, falls through to the base converter.
 */
using Guna.Charts.WinForms;
using System;
using System.ComponentModel;
using System.Globalization;

namespace Guna.Charts.WinForms.Design
{
    public class ChartFontConverter :
        ExpandableObjectConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
        {
            if (sourceType == typeof(string))
                return true;

            return base.CanConvertFrom(context, sourceType);
        }

        public override object
            ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            ChartFont chartFont;

            if (value is string fontStr)
            {
                if ((chartFont = ChartFont.TryParse(fontStr, culture)) != null)
                    return chartFont;
            }

            return base.ConvertFrom(context, culture, value);
        }
    }
}
