/*
 * Formats a Font for display as its name, whole-number size and style.
 */
using System;
using System.ComponentModel;
using System.Drawing;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Displays font description
internal class FontDisplayConverter : TypeConverter
{
public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
{
return true;
}
public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture,
object value, Type destinationType)
{
Font font = (Font)value;
// The cast drops the fraction, so a 10.5-point bold Arial shows as "Arial, 10, Bold".
return font.Name + ", " + ((long)font.Size).ToString("0", KDGlobal.FormatProvider) + ", " + font.Style;
}
}
}
