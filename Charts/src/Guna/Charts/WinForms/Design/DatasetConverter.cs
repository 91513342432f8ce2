using System;
using System.ComponentModel;
using System.Globalization;
using System.Reflection;

namespace Guna.Charts.WinForms.Design
{
    public class DatasetConverter :
        ExpandableObjectConverter
    {
        public override bool CanConvertTo(ITypeDescriptorContext context, Type destType)
        {
            if (destType == typeof(System.ComponentModel.Design.Serialization.InstanceDescriptor))
                return true;

            return base.CanConvertTo(context, destType);
        }

        /// <summary>
        /// Every dataset is serialized as a call to the parameterless constructor of its own type
        /// with no arguments, so no property values are carried in the descriptor itself.
        /// </summary>
        public override object ConvertTo
            (ITypeDescriptorContext context, CultureInfo culture, object value, Type destType)
        {
            // GetConstructor returns null when the type has no public parameterless constructor.
            if (destType == typeof(System.ComponentModel.Design.Serialization.InstanceDescriptor))
                return new System.ComponentModel.Design.Serialization.InstanceDescriptor(value.GetType().GetConstructor(new Type[0]), null, false);

            return base.ConvertTo(context, culture, value, destType);
        }
    }
}
