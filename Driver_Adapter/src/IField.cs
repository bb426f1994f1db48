using System;



namespace Driver_Adapter {
    /// <summary>
    /// Interface defining methods and properties that the Payload Field Object must implement
    /// </summary>
    public interface IField {
		/// <summary>
		/// Name, Value, FieldType, Key and InternalUseOnly are all read-only here, so a field's
		/// identity and content can only be set by the implementing class.
		/// </summary>
		string Name { get;}
		string Value { get;}
		Field.FieldTypeEnum FieldType { get;}
		bool Key { get;}
		bool InternalUseOnly { get;}
	}
}
