/*
 * Renders a key's padding in the grid as four display-unit numbers (left, top, right, bottom)
 * converted from the keyboard's overlay unit.
 */
using System;
using System.ComponentModel;
using KeyboardDesigner.BL.KB;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Displays proper unit for KeyPadding
internal class KeyPaddingConverter : ExpandableObjectConverter
{
public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType)
{
return true;
}
public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType)
{
// The instance must be a KeyboardKey; any other owner fails this cast.
KeyboardKey key = (KeyboardKey)context.Instance;
// A key that is not yet on a keyboard has no unit information, so the summary is left blank.
if (key.ParentKeyboard == null)
{
return string.Empty;
}
Capability cap = key.ParentKeyboard.Capability;
KeyPadding padding = (KeyPadding)value;
// Each side shows up to four decimals, so a converted 2.5 appears as "2.5".
return
KDGlobal.ConvertToDisplayUnit(padding.Left, cap.OverlayUnit, KDGlobal.UserDisplayUnit).ToString("0.####", KDGlobal.FormatProvider) + ", " +
KDGlobal.ConvertToDisplayUnit(padding.Top, cap.OverlayUnit, KDGlobal.UserDisplayUnit).ToString("0.####", KDGlobal.FormatProvider) + ", " +
KDGlobal.ConvertToDisplayUnit(padding.Right, cap.OverlayUnit, KDGlobal.UserDisplayUnit).ToString("0.####", KDGlobal.FormatProvider) + ", " +
KDGlobal.ConvertToDisplayUnit(padding.Bottom, cap.OverlayUnit, KDGlobal.UserDisplayUnit).ToString("0.####", KDGlobal.FormatProvider);
}
}
}
