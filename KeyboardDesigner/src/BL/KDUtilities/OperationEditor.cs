using System;
using System.ComponentModel;
using System.Drawing.Design;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for OperationEditor.
	/// </summary>
	internal class OperationEditor : UITypeEditor, IDisposable
	{
		/// <summary>
		/// Gets the edit style.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <returns></returns>
		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			// No drop-down or dialog is offered, so the property grid never opens an editor for
			// this value.
			return UITypeEditorEditStyle.None;
		}

		/// <summary>
		/// Edits the value.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="provider">The provider.</param>
		/// <param name="value">The value.</param>
		/// <returns></returns>
		public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
		{
			// This only works when the grid's selected object is a KeyboardKey; any other
			// selection throws InvalidCastException.
			KeyboardKey key = (KeyboardKey) context.Instance;
			OperationData operationData = key.Operation;
			// The key's current operation is returned unchanged, so editing never alters the
			// value.
			return operationData;
		}

		/// <summary>
		/// Dispose all cotrols created in this class
		/// </summary>
		public void Dispose()
		{
			GC.SuppressFinalize(this);
		}
	}
}
