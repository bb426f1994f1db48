using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms.Design;
using KeyboardDesigner.UI.Controls;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for ScreenColor.
	/// </summary>
	internal class ColorConverter : TypeConverter
	{
		/// <summary>
		/// Can the convert from.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="sourceType">Type of the source.</param>
		/// <returns></returns>
		public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
		{
			// The colour string is for display only and cannot be typed back into the grid.
			return false;
		}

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
			// This throws unless the value is a Color.
			Color color = (Color) value;
			if(color.IsKnownColor)
			{
			    return color.Name;
			}
		    // Alpha is shown only when not fully opaque, for example "128, 255, 0, 0" for
		    // half-transparent red and "255, 0, 0" for opaque red.
		    return (color.A < 255 ? color.A.ToString(KDGlobal.FormatProvider) + ", " : string.Empty) + color.R.ToString(KDGlobal.FormatProvider) + ", " + color.G.ToString(KDGlobal.FormatProvider) + ", " + color.B.ToString(KDGlobal.FormatProvider);
		}
	}

	/// <summary>
	/// Summary description for UIColorEditor.
	/// </summary>
	internal class UIColorEditor : UITypeEditor
	{
		/// <summary>
		/// Shared by all instances and overwritten on each edit, so the handler closes whichever
		/// drop-down was opened last.
		/// </summary>
		private static IWindowsFormsEditorService editorService;
		/// <summary>
		/// One selector per property name, reused across edits and never disposed here.
		/// </summary>
		private static readonly Dictionary<string, ColorSelector> selectorCtls = new Dictionary<string, ColorSelector>();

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
		public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value )
		{
			editorService = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
			if(!selectorCtls.ContainsKey(context.PropertyDescriptor.Name))
			{
				// Subscribed once on creation, so repeated edits do not add duplicate handlers.
				var selectorCtl = new ColorSelector(Color.Transparent);
				selectorCtl.ColorChanged += selectorCtl_ColorChanged;
				selectorCtls.Add(context.PropertyDescriptor.Name, selectorCtl);
			}
			ColorSelector ctl = selectorCtls[context.PropertyDescriptor.Name];
			ctl.Width = 200;
			ctl.Color = (Color)value;
			editorService.DropDownControl(ctl);
			// If the drop-down closes without a change, the colour set just above comes back
			// unchanged.
			return ctl.Color;
		}

		/// <summary>
		/// Gets the paint value supported.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <returns></returns>
		public override bool GetPaintValueSupported(ITypeDescriptorContext context)
		{
			return true;
		}

		/// <summary>
		/// Paints the value.
		/// </summary>
		/// <param name="e">The <see cref="System.Drawing.Design.PaintValueEventArgs"/> instance containing the event data.</param>
		public override void PaintValue(PaintValueEventArgs e)
		{
			// A new brush is made on every paint and is not disposed here.
			e.Graphics.FillRectangle(new SolidBrush((Color) e.Value), e.Bounds);
		}

		/// <summary>
		/// Handles the ColorChanged event of the selectorCtl control.
		/// </summary>
		/// <param name="sender">The source of the event.</param>
		/// <param name="e">The <see cref="ColorEventArgs"/> instance containing the event data.</param>
		private static void selectorCtl_ColorChanged(object sender, ColorEventArgs e)
		{
			if(editorService!= null)
            {
				// Picking a colour closes the drop-down, so one choice ends the edit.
				editorService.CloseDropDown();
            }
        }
	}
}
