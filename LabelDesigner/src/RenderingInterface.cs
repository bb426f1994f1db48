/*
 * Declares empty PLU and transaction record types and an abstract rendering contract whose setters
 * return int codes and whose RenderImage returns a string.
 */
using System.Collections;

namespace LabelDesigner
{
	public class PLURecord
	{
		public PLURecord()
		{
		}
	}

	public class TransactionData
	{
		public TransactionData()
		{
		}
	}

	public abstract class RenderingInterface
	{
		public abstract int SetPLU(PLURecord pluRecord);
		public abstract int SetTransactionData(Hashtable transactionData);
		public abstract int SetDesign(LabelDesign labelDesign);
		public abstract int SetZoom(int zoomLevel);
		public abstract string RenderImage();

	}
}
