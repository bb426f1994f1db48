using System;
using System.ComponentModel;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for OperationExpandConverter.
	/// </summary>
	internal class OperationExpandConverter : ExpandableObjectConverter
	{ 
		/// <summary>
		/// Can the convert to.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="destinationType">Type of the destination.</param>
		/// <returns></returns>
		public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType) 
		{ 
			// Every destination type is accepted, but the result is always a string.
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
			// A null value throws NullReferenceException here.
			return value.ToString();
		} 
	} 
}
