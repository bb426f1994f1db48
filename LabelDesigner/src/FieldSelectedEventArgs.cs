using System;

namespace LabelDesigner 
{	
	/// <summary>
	/// Custom event args for selecting a field or fields from the label so that the fields that are selected are also selected and displayed in the
	/// field list and the field list windows display the correct information
	/// </summary>
	public class FieldSelectedEventArgs : EventArgs 
	{
		/// <summary>
		/// SelectedField and Field both read this value. Only Field can replace it after
		/// construction.
		/// </summary>
		private LabelField field;
		/// <summary>
		/// Stays 0 when the parameterless constructor is used, so a handler can get a null field
		/// with a count of 0.
		/// </summary>
		private int selectedFieldCount;

		/// <summary>
		/// Create a new Basic field selected event args
		/// </summary>		
		public FieldSelectedEventArgs()
		{
		}
		/// <summary>
		/// Initialize a field selected event args object with a field that has been selected and the total number of fields currently
		/// selected on the label
		/// </summary>
		/// <param name="selectedField">The field of the label object that has been selected that belongs to the field set</param>
		/// <param name="selectedFieldCount">The number of fields that are currently selected</param>
		public FieldSelectedEventArgs(LabelField selectedField, int selectedFieldCount)
		{
			this.field			= selectedField;
			this.selectedFieldCount		= selectedFieldCount;
		}
		/// <summary>
		/// Initialize a field selected event args object with a single field that has been selected (this is the same as initializing with
		/// a selected field count of 1)
		/// </summary>
		/// <param name="selectedField">The field of the label object that has been selected on the label</param>
		public FieldSelectedEventArgs(LabelField selectedField)
		{
			field		= selectedField;
			// The single-field form fixes the count at 1, the same as the two-argument form called
			// with 1.
			selectedFieldCount	= 1;
		}

		/// <summary>
		/// Get the field that was selected
		/// </summary>
		public LabelField SelectedField
		{
			get { return field; }
		}

		/// <summary>
		/// Get the number of fields that are currently selected 
		/// </summary>
		public int SelectedFieldCount
		{
			get { return selectedFieldCount; }
		}

		public LabelField Field 
		{
			get { return field; }
			set { field = value; }
		}
	}
}
