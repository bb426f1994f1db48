using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms.Design;
using KeyboardDesigner.UI.Controls;

namespace KeyboardDesigner.BL.KDUtilities
{
	internal class FileBrowseEditor : UITypeEditor
	{
		private static IWindowsFormsEditorService edService;
		private static FileBrowseSelector selectorCtl;

		/// <summary>
		/// Gets the edit style.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <returns></returns>
		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			return UITypeEditorEditStyle.DropDown;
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
			edService = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
			// A property named "SOUND", in any case, gets the sound filter; every other property
			// gets the image filter.
			string filter = context.PropertyDescriptor.Name.Equals("SOUND", StringComparison.CurrentCultureIgnoreCase) ? KDGlobal.SoundFileFilter : KDGlobal.ImageFileFilter;
			// The value passed to the constructor counts only on the first edit; after that the
			// file name comes from the property itself.
			if (selectorCtl == null)
			{
				selectorCtl = new FileBrowseSelector(value.ToString(),filter);
				selectorCtl.FileNameChanged += selectorCtl_FileNameChanged;
			}
			// This throws NullReferenceException if the property's current value is null.
			selectorCtl.FileName = context.PropertyDescriptor.GetValue(context.Instance).ToString();
			// The filter is set again on every edit because the single shared control serves both
			// sound and image properties.
			selectorCtl.FilterString = filter;
			selectorCtl.Width = 150;
			edService.DropDownControl(selectorCtl);
			return selectorCtl.FileName;
		}

		/// <summary>
		/// Handles the FileNameChanged event of the selectorCtl control.
		/// </summary>
		/// <param name="sender">The source of the event.</param>
		/// <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
		private static void selectorCtl_FileNameChanged(object sender, EventArgs e)
		{
			if (edService != null)
            {
				edService.CloseDropDown();
            }
        }
	}
}
