using System;
using System.ComponentModel;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for FileBrowseConverter.
	/// </summary>
	internal class FileBrowseConverter : TypeConverter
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
			// The 'as' cast gives null for any value that is not a string, so what is shown then
			// depends on Utils.FilterFileName.
			return Utils.FilterFileName(value as string);
		}

		/// <summary>
		/// Can the convert from.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="sourceType">Type of the source.</param>
		/// <returns></returns>
		public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
		{
			// The file name cannot be typed in the grid; it can only be chosen through
			// FileBrowseEditor.
			return false;
		}
	}
}
