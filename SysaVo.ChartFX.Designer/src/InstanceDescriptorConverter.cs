/*
 * Lets designer serialization recreate an expandable object through its public parameterless
 * constructor. Conversion to InstanceDescriptor is always allowed and yields that constructor with
 * no arguments. The descriptor is marked incomplete, so the serializer also writes the object's
 * properties.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Globalization;
using System.Reflection;

namespace SysaVo.ChartFX.Designer
{
	public class InstanceDescriptorConverter : System.ComponentModel.ExpandableObjectConverter
	{
		public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
		{
			if (destinationType == typeof(InstanceDescriptor))
			{
				return true;
			}
			return base.CanConvertTo (context, destinationType);
		}

		public override object ConvertTo(ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType)
		{
			if (destinationType == typeof(InstanceDescriptor))
			{
				System.Type type = value.GetType();
				ConstructorInfo constructor =
					type.GetConstructor( new Type[] {} );
				return new InstanceDescriptor(constructor, new object[] {}, false);
			}
			return base.ConvertTo (context, culture, value, destinationType);
		}
	}
}
