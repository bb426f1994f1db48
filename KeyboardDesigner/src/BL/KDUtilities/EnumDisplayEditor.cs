using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Class that provides a pop-up enumeration editor for property grids.
/// This need to include the whole enumeration element for the Editor to be registered correctly.
/// The enumeration to display
internal class EnumDisplayEditor<T> : UITypeEditor,IDisposable
{
/// <summary>
/// One list box per enum type is shared by every instance of this editor, keyed by the closed
/// generic argument.
/// </summary>
private static readonly Dictionary<Type, HotTrackListBox> lists = new Dictionary<Type, HotTrackListBox>();
private static readonly Dictionary<Type, IKDValuePainter> painters = new Dictionary<Type, IKDValuePainter>();
// Save refs for property Painters as they don't know the type...
private static readonly Dictionary<Type, ITypeDescriptorContext> propertyContexts = new Dictionary<Type, ITypeDescriptorContext>();
/// <summary>
/// Static so the static SelectedIndexChanged handler can close the drop-down; it holds the service
/// from the most recent EditValue call.
/// </summary>
private static IWindowsFormsEditorService edService;
private readonly Type _enumType;
private Type EnumType { get { return _enumType; } }
/// Default constructor
public EnumDisplayEditor()
{
_enumType = typeof(T);
}
/// Retrieves the editing style of the UITypeEditor.
/// An ITypeDescriptorContext that can be used to gain additional context information.
/// A UITypeEditorEditStyle enum value.
public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
{
// Only the first context seen for an enum type registers its painter and context; later calls keep
// those first entries.
if (context != null && !painters.ContainsKey(EnumType))
{
propertyContexts.Add(EnumType, context);
painters.Add(EnumType, KDEnumValuePainterAttribute.GetKDPainter(context.PropertyDescriptor));
}
return UITypeEditorEditStyle.DropDown;
}
/// Edits the specified value using the editor style provided by the UITypeEditor.EditValue method.
/// An ITypeDescriptorContext that can be used to gain additional context information.
/// A value serviceProvider that this UITypeEditor can use to obtain services.
/// The value to edit.
/// The new value of the object. If the value of the object has not changed, this should return the same object it was passed.
public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
{
// The service must be fetched before DropDownControl, and the selection handler uses it to close
// the drop-down.
edService = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
if (!lists.ContainsKey(EnumType))
{
HotTrackListBox list = new HotTrackListBox();
list.BorderStyle = BorderStyle.None;
list.SelectedIndexChanged += list_SelectedIndexChanged;
list.DrawMode = DrawMode.OwnerDrawFixed;
list.DrawItem += list_DrawItem;
lists.Add(EnumType, list);
}
HotTrackListBox lb = lists[EnumType];
// Items are rebuilt on every open so the text follows the current language.
lb.Items.Clear();
foreach (string name in Enum.GetNames(EnumType))
lb.Items.Add(LanguageManager.GetScreenText(name));
// The enum value is used as the list index, so this assumes the enum's values run 0, 1, 2 in
// declaration order.
if (value != null)
lb.HoverIndex = (int)value;
lb.Width = 150;
// This blocks until the drop-down closes, which happens on a selection or when focus is lost.
edService.DropDownControl(lb);
// With no selection the current property value is returned unchanged. Otherwise the index is
// returned as an int, not as a T.
return lb.SelectedIndex > -1 ? lb.SelectedIndex : context.PropertyDescriptor.GetValue(context.Instance);
}
/// Draws list item from the property grid
/// Owned list box
/// List state
private void list_DrawItem(object sender, DrawItemEventArgs e)
{
HotTrackListBox list = lists[EnumType];
Brush brushtxt;
Brush brushitem;
if (e.State == DrawItemState.HotLight)
{
brushtxt = new SolidBrush(SystemColors.HighlightText);
brushitem = new SolidBrush(SystemColors.Highlight);
}
else
{
brushitem = new SolidBrush(list.BackColor);
brushtxt = new SolidBrush(list.ForeColor);
}
e.Graphics.FillRectangle(brushitem, e.Bounds);
// A 20 pixel swatch column is reserved only when a painter was found for this enum type.
int width = painters[typeof(T)] == null ? 0 : 20;
if (painters[typeof(T)] != null)
{
Rectangle rect = new Rectangle(1, e.Bounds.Top + 1, width, list.ItemHeight - 3);
e.Graphics.FillRectangle(Brushes.White, rect);
// The item index is passed as the value to paint, which again relies on enum values matching list
// positions.
painters[typeof(T)].PaintValue(new PaintValueEventArgs(propertyContexts[EnumType], e.Index, e.Graphics, rect), e.Index);
rect.Width -= 1;
e.Graphics.DrawRectangle(Pens.Black, rect);
}
Rectangle rectText = e.Bounds;
// The text starts 2 pixels after the swatch. For example, with a swatch the text starts at x + 22
// and is 22 pixels narrower.
rectText.Offset(width + 2, 0);
rectText.Width -= 2;
rectText.Width -= width;
e.Graphics.DrawString(list.Items[e.Index].ToString(), list.Font, brushtxt, rectText);
brushtxt.Dispose();
brushitem.Dispose();
}
/// Determine if this context has a painter
/// Edit context
/// true if a painter is found
public override bool GetPaintValueSupported(ITypeDescriptorContext context)
{
// This is checked per property descriptor, unlike the painter cache, which is keyed by enum type.
return KDEnumValuePainterAttribute.IsKDPainterSupported(context.PropertyDescriptor);
}
/// Default property painter of KeyboardDesigner library
/// Painter info
public override void PaintValue(PaintValueEventArgs e)
{
if (e.Context != null)
{
// The latest context replaces the stored one so that drop-down painting uses the newest grid
// context.
if (propertyContexts.ContainsKey(EnumType))
propertyContexts.Remove(EnumType);
propertyContexts.Add(EnumType, e.Context);
}
if (painters[typeof(T)] != null)
painters[typeof(T)].PaintValue(e, e.Value);
else
base.PaintValue(e);
}
/// <summary>
/// Picking an item closes the drop-down at once, so one click commits the value.
/// </summary>
private static void list_SelectedIndexChanged(object sender, EventArgs e)
{
if (edService != null)
edService.CloseDropDown();
}
/// Cleanup usage resources
public void Dispose()
{
// This disposes the shared static list boxes, so the lists for every EnumDisplayEditor of this T
// are affected.
if (lists != null)
foreach (KeyValuePair<Type, HotTrackListBox> pair in lists)
{
if (pair.Value != null)
{
pair.Value.Dispose();
}
}
GC.SuppressFinalize(this);
}
}
}
