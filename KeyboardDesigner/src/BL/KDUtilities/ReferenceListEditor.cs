using System;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
namespace KeyboardDesigner.BL.KDUtilities
{
/// A Type Editor for the possible keys to be used as differentiator to color and text mapping
internal class ReferenceListEditor : UITypeEditor
{
/// <summary>
/// This is static, so one last reference is shared across all grids.
/// </summary>
private static string _lastreference;
public static string LastReference
{
set { _lastreference = value; }
get { return _lastreference; }
}
/// Defines this editor as having no edit style
public override UITypeEditorEditStyle GetEditStyle(
System.ComponentModel.ITypeDescriptorContext context)
{
// No button or drop-down is shown, and EditValue is never offered by the grid.
return UITypeEditorEditStyle.None;
}
/// Edits the value
/// Always null
public override object EditValue(
System.ComponentModel.ITypeDescriptorContext context,
IServiceProvider provider, object value)
{
return null;
}
}
}
