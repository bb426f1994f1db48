using System;
using System.Collections;

namespace LabelDesigner
{
	/// <summary>
	/// The Object that holds the Serialized label.
	/// </summary>
	[Serializable]
	public class FieldObjects
	{
		/// <summary>
		/// Null after the parameterless constructor. Count then reports 0 while Fields returns
		/// null.
		/// </summary>
		private LabelField[]			fields;
		/// <summary>
		///  Default construct for the serialized Field Objects.
		/// </summary>
		public FieldObjects()
		{
		}

		/// <summary>
		/// Initializes a new instance of the FieldObjects class.
		/// </summary>
		/// <param name="field"></param>
		public FieldObjects(LabelField field)
		{
			fields = new LabelField[1];
			fields[0] = field;
		}
		/// <summary>
		/// Initializes a new instance of the FieldObjects class.
		/// </summary>
		/// <param name="fieldArray"></param>
		public FieldObjects(LabelField[] fieldArray)
		{
			if (fields != null)	
			{
				fields = null;
			}

			// The caller's array is stored, not copied, so later changes to it show through
			// Fields.
			fields = fieldArray;
		}
		/// <summary>
		/// The property that represents the number of fields in a label
		/// </summary>
		public int Count
		{
			get
			{
				return fields != null ? fields.Length : 0;
			}
		}
		/// <summary>
		/// The property that represents the Fields in the label
		/// </summary>
		public System.Collections.Generic.IList<LabelField> Fields
		{
			get
			{
				return fields;
			}
		}
	}
}
