using System;
using System.ComponentModel;
using System.Globalization;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Summary description for PickUpListConverter.
	/// </summary>
	internal class PickUpListConverter : TypeConverter
	{
        /// <summary>
        /// Gets whether there are standard values.
        /// </summary>
        /// <param name="context">The context.</param>
        /// <returns></returns>
        public override bool GetStandardValuesSupported(ITypeDescriptorContext context)
        {
            // No drop-down list of values is offered, so the reference can only be edited through
            // its own editor.
            return false;
        }

		/// <summary>
		/// Can the convert from.
		/// </summary>
		/// <param name="context">The context.</param>
		/// <param name="sourceType">Type of the source.</param>
		/// <returns></returns>
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
		{
			return true;
		}
        
        /// <summary>
        /// Converts from.
        /// </summary>
        /// <param name="context">The context.</param>
        /// <param name="culture">The culture.</param>
        /// <param name="value">The value.</param>
        /// <returns></returns>
		public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
		{
			// The typed input is ignored and the operation's existing reference is returned, so
			// any text entry leaves the value as it was.
			OperationData operationData = context.Instance as OperationData;
			// Any property name other than "Reference1" gives Reference2.
			if(context.PropertyDescriptor.Name.Equals("Reference1"))
			{
				return operationData.Reference1;
			}
			return operationData.Reference2;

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
			OperationData operationData = (OperationData) context.Instance;
			// Only operation 300 shows a looked-up name for Reference1, using the table named by
			// operation 301's definition.
			if(operationData != null && operationData.OperationID == 300)
            {
                if (operationData.Reference1 != null && context.PropertyDescriptor.Name.Equals("Reference1"))
                {
                    // The result is cached, so this does not read the file again; after a failed
                    // load ReturnObject is null and the default text is used.
                    ScaleOperation scaleOp = ScaleOperation.LoadOperation().ReturnObject;
                    if (scaleOp != null)
                    {
                        OperationDetails opDetails = scaleOp.OperationsSupported.FindOperation(301);
                        if (opDetails != null && !string.IsNullOrEmpty(opDetails.Table))
                        {
                            Table table = Tables.GetTable(opDetails.Table);
                            if (table != null)
                            {
                                TableItem tableItem = table.LookUp(operationData.Reference1.ID.ToString(), StringComparison.OrdinalIgnoreCase);
                                if (tableItem != null)
                                {
                                    // For example, an item named Apples with ID 12 is shown as
                                    // "Apples (12)".
                                    return string.Format("{0} ({1})", tableItem.TableItemName, operationData.Reference1.ID);
                                }
                            }
                        }
                    }
                }
            }
            // When the ID is not found in the table, or anything in the lookup chain is missing,
            // the default conversion of the value is used.
            return base.ConvertTo(context, culture, value, destinationType);
        }
	} 
}
