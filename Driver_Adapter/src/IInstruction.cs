using System.ComponentModel;






namespace Driver_Adapter
{
	/// <summary>
	/// Interface defining methods and properties that the Instruction Object must implement
	/// </summary>
	public interface IInstruction {
		BindingList<Field> Fields { get;}
		/// <summary>
		/// Status is the only settable member of an instruction, so callers can record the
		/// communications outcome while fields, key and action stay fixed.
		/// </summary>
		Driver.CommunicationsStatusEnum Status { get; set;}
		string Key { get;}
		Table.TableActionEnum Action { get;}
	}
}
