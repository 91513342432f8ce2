/*
 * Turns designer-typed text into an Animation while keeping the object expandable in a property
 * grid; any other source type is left to the base converter.
 */
using System;
using System.ComponentModel;
using System.Globalization;

namespace Guna.Charts.WinForms.Design
{
    public class AnimationConverter : ExpandableObjectConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
        {
            return sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
        }

        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            if (value is string text)
            {
                Animation animation = Animation.TryParse(text, culture);
                // A null from TryParse means the text was not understood, so the base
                // TypeConverter rejects it with a NotSupportedException.
                return animation != null ? animation : base.ConvertFrom(context, culture, value);
            }
            return base.ConvertFrom(context, culture, value);
        }
    }
}
