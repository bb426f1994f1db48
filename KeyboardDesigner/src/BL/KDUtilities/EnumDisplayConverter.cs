/*
 * Displays an enum property as the localized text of its member name.
 */
using System;
using System.ComponentModel;
using KeyboardDesigner.BL.Language;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Unified way to convert an enum to languaged text
internal class EnumDisplayConverter : TypeConverter
{
public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
{
return true;
}
public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture,
object value, Type destinationType)
{
// Parsing through the property type turns either the name or numeric text into the member name
// used as the lookup key.
return LanguageManager.GetScreenText(Enum.Parse(context.PropertyDescriptor.PropertyType,
value.ToString()).ToString());
}
}
}
