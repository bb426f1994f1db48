/*
 * Translates numeric grid values between the overlay unit they are stored in and the user's
 * display unit. Both directions find the owning key, directly or through a KeyPadding, and read
 * the unit from its keyboard's Capability.
 */
using System;
using System.ComponentModel;
using KeyboardDesigner.BL.KB;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Displays proper unit for all numeric fields
internal class DisplayUnitConverter : TypeConverter
{
public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
{
return true;
}
public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
{
return true;
}
public override object ConvertFrom(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value)
{
// A padding edit belongs to its parent key, so both instance kinds reach the same keyboard.
KeyboardKey key = null;
if (context.Instance is KeyPadding)
key = ((KeyPadding) context.Instance).ParentKey;
else
key = context.Instance as KeyboardKey;
if (key == null)
return value.ToString();
Capability cap = null;
KeyboardDocument doc = key.ParentKeyboard;
cap = doc?.Capability;
decimal? convertedValue = null;
string oldValueStr = value.ToString();
// Text containing a minus sign is never parsed, so negative input leaves convertedValue null and
// the property keeps its value.
if (!oldValueStr.Contains("-"))
{
// check if oldValueStr is a number and within maximum and minimum limits
if (Utils.IsNumeric(oldValueStr, System.Globalization.NumberStyles.Float))
{
try
{
convertedValue = (decimal) float.Parse(oldValueStr, KDGlobal.FormatProvider);
}
catch (OverflowException)
{
convertedValue = int.MaxValue;
}
}
if (convertedValue > (decimal)KDGlobal.DisplayMaxLimitValue)
convertedValue = (decimal)KDGlobal.DisplayMaxLimitValue;
if (convertedValue.HasValue && cap != null)
{
// Don't convert value created as Overlay units upon reset grid item
if (convertedValue != -1)
{
// Don't convert keyboardreference - it is a pure number always
if (!context.PropertyDescriptor.Name.Equals("KeyboardReference",
StringComparison.CurrentCultureIgnoreCase))
{
try
{
// Turns the display-unit number into overlay units, and the return below rounds it to a whole
// number, so 12.6 overlay units is stored as 13.
convertedValue = (decimal)KDGlobal.ConvertFromDisplayUnit((float)convertedValue.Value, KDGlobal.UserDisplayUnit, cap.OverlayUnit);
}
catch (OverflowException)
{
// If the unit conversion overflows, the edit is dropped and the unchanged property value is
// returned.
return context.PropertyDescriptor.GetValue(context.Instance);
}
}
return Convert.ToInt32(convertedValue, KDGlobal.FormatProvider);
}
}
}
// Reached for unparsable or negative text, or when no Capability is known; returning the current
// value discards the edit.
return context.PropertyDescriptor.GetValue(context.Instance);
}
public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType)
{
if (context.PropertyDescriptor.Name.Equals("KeyboardReference",
StringComparison.CurrentCultureIgnoreCase))
return value.ToString();
KeyboardKey key = null;
if (context.Instance is KeyPadding)
key = ((KeyPadding)context.Instance).ParentKey;
else
key = context.Instance as KeyboardKey;
if (key == null)
return value.ToString();
Capability cap = null;
KeyboardDocument doc = key.ParentKeyboard;
cap = doc?.Capability;
float? convertedValue = null;
if (Utils.IsNumeric(value.ToString(), System.Globalization.NumberStyles.Float))
{
convertedValue = float.Parse(value.ToString(), KDGlobal.FormatProvider);
}
// The overlay value is shown in display units with up to four decimals, so 1.23456 becomes
// "1.2346" and 2.0 becomes "2".
if (convertedValue.HasValue && cap != null)
{
// Don't Convert value created as Overlay units upon reset grid item
if (convertedValue != -1)
return KDGlobal.ConvertToDisplayUnit((float)convertedValue.Value, cap.OverlayUnit, KDGlobal.UserDisplayUnit).ToString("0.####", KDGlobal.FormatProvider);
}
return context.PropertyDescriptor.GetValue(context.Instance);
}
}
}
