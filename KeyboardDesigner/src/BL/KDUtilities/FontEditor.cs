using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.UI.Controls;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for FontEditor.
	/// </summary>
	internal class FontEditor : UITypeEditor, IDisposable
	{
		/// <summary>
		/// One dialog is shared by all instances, and Dispose on any instance sets it to null for
		/// all of them.
		/// </summary>
		private static formFontChooser chooser = new formFontChooser();

		/// <summary>
		/// Gets the edit style.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <returns></returns>
		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			return UITypeEditorEditStyle.Modal;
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
			KeyboardKey key = (KeyboardKey) context.Instance;
			Capability keyCapability = key.ParentKeyboard.Capability;
			// The font list is rebuilt on every edit from the key's parent keyboard, so keyboards
			// with custom fonts offer only those.
			if (keyCapability.CustomFonts)
			{
				chooser.SetFont(keyCapability.GetCustomFonts());
			}
			else
			{
				chooser.SetFont(Utils.GetFontNames());
			}
			chooser.SelectedFont = (Font) value;
			if (chooser.ShowDialog() == DialogResult.OK)
			{
				return chooser.SelectedFont;
			}
			// Cancelling keeps the original font.
			return value;
		}

        /// <summary>
        /// Dispose all cotrols created in this class
        /// </summary>
        public void Dispose()
        {
			if(chooser != null)
			{
				chooser.Dispose();
            }
            chooser = null;
			GC.SuppressFinalize(this);
        }

    }
}
