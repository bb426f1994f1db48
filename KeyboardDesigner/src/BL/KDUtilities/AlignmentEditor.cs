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
	/// Summary description for AlignmentConverter.
	/// </summary>
	internal class AlignmentConverter : TypeConverter 
	{ 
		/// <summary>
		/// Can the convert to.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="destinationType">Type of the destination.</param>
		/// <returns></returns>
		public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType) 
		{ 
			return true; 
		} 
 
		/// <summary>
		/// Converts to.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="culture">The culture.</param>
		/// <param name="value">The value.</param>
		/// <param name="destinationType">Type of the destination.</param>
		/// <returns></returns>
		public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type destinationType) 
		{ 
			// The enum value's name is used as the translation key, so renaming a member changes
			// which text appears.
			return LanguageManager.GetScreenText(value.ToString());
		}
	}

	/// <summary>
	/// Summary description for AlignmentEditor.
	/// </summary>
	internal class AlignmentEditor : UITypeEditor, IDisposable
	{
		/// <summary>
		/// Static fields are shared across all editor instances, and only one alignment drop-down
		/// is live at a time.
		/// </summary>
		private static System.Windows.Forms.Design.IWindowsFormsEditorService editorService;
		private static AlignmentSelector selectorCtl;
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
			// This throws unless the grid's selected object is a KeyboardKey.
			KeyboardKey key = (KeyboardKey) context.Instance;
			editorService = (System.Windows.Forms.Design.IWindowsFormsEditorService) provider.GetService(typeof (System.Windows.Forms.Design.IWindowsFormsEditorService));
			if(selectorCtl == null)
			{
				selectorCtl = new AlignmentSelector();
				selectorCtl.AlignmentChanged += selectorCtl_AlignmentChanged;
			}
			// The current alignment is read from the key's TextAlignment, not from the value
			// passed in.
			selectorCtl.Alignment = key.TextAlignment;
			selectorCtl.Size = new System.Drawing.Size(150, 100);
			editorService.DropDownControl(selectorCtl);
			return selectorCtl.Alignment;
		}

		/// <summary>
		/// Handles the AlignmentChanged event of the selectorCtl control.
		/// </summary>
		/// <param name="sender">The source of the event.</param>
		/// <param name="e">The <see cref="AlignmentEventArgs"/> instance containing the event data.</param>
		private static void selectorCtl_AlignmentChanged(object sender, AlignmentEventArgs e)
		{
			if(editorService != null)
            {
				editorService.CloseDropDown();
            }
        }

        /// <summary>
        /// Gets the paint value supported.
        /// </summary>
        /// <param name="context">The context.</param>
        /// <returns></returns>
        public override bool GetPaintValueSupported(ITypeDescriptorContext context)
        {
	        // Painting is offered only for properties marked with KDEnumValuePainterAttribute.
	        for (int i = 0; i < context.PropertyDescriptor.Attributes.Count; i++)
			{
				if(context.PropertyDescriptor.Attributes[i] is KDEnumValuePainterAttribute)
				{
					return true;
				}
			}
			return false;
        }

		/// <summary>
		/// Paints the value.
		/// </summary>
		/// <param name="e">The <see cref="System.Drawing.Design.PaintValueEventArgs"/> instance containing the event data.</param>
		 public override void PaintValue(PaintValueEventArgs e)
		 {
			 /*
			  * Check whether the paint attributes are available
			  */
			for (int i = 0; i < e.Context.PropertyDescriptor.Attributes.Count; i++)
			{
				// The first painter attribute found wins, and any later ones are ignored.
				if (e.Context.PropertyDescriptor.Attributes[i] is KDEnumValuePainterAttribute)
				{
					KDEnumValuePainterAttribute attribute = (KDEnumValuePainterAttribute) e.Context.PropertyDescriptor.Attributes[i];
					attribute.Painter.PaintValue(e, e.Value);
					return;
				}
			}
			// Use UITypeEditor's PaintValue
			base.PaintValue(e); 
		}

		/// <summary>
		/// Dispose all cotrols created in this class
		/// </summary>
		public void Dispose()
		{
			// This clears the shared static control, so every other instance recreates it on its
			// next edit.
			if(selectorCtl != null)
			{
				selectorCtl.Dispose();
			}
			selectorCtl = null;
			GC.SuppressFinalize(this);
		}
	}
}
