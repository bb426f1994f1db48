/*
 * Lets the grid accept edits on a fixed property while discarding them and showing its plain text.
 */
using System;
using System.ComponentModel;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Prevents update on an uneditable field but let user try to update
internal class ReadOnlyConverter : TypeConverter
{
public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
{
return true;
}
public override object ConvertFrom(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value)
{
// Any input is ignored and the property's current value is returned, so the stored value never
// changes.
return context.PropertyDescriptor.GetValue(context.Instance);
}
public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
{
return true;
}
public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType)
{
return value.ToString();
}
}
}
