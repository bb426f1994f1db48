using System.ComponentModel;



namespace Driver_Adapter
{
	/// <summary>
	/// Interface defining methods and properties that the Table Object must implement
	/// </summary>
	interface ITable {
		BindingList<Instruction> Instructions { get;}
		string TableName { get; set;}
		string ShortName { get;}
		/// <summary>
		/// TableAction is nullable, so a table may carry no action of its own; callers must handle
		/// null before comparing it with a TableActionEnum value.
		/// </summary>
		Table.TableActionEnum? TableAction { get;}
	}
}
