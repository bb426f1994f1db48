/*
 * Wraps one entry of the operation tree. An Operation entry holds an OperationDetails; a Functions
 * entry holds any object, such as the functions list. OperationID and ToString read the wrapped
 * operation only for Operation entries. Every other case yields 0 or the translated "Functions"
 * text.
 */
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.UI.Controls
{
    class DropDownItem
    {
        private object m_item;
        private DropDownItemType m_itemType;
        public int OperationID
        {
			get
			{
				// Returns 0 for Functions entries, and also when an Operation entry does not hold
				// an OperationDetails.
				switch (this.m_itemType)
				{
					case DropDownItemType.Operation:
						OperationDetails op = m_item as OperationDetails;
						if (op != null)
						{
							return op.OperationID;
						}
						break;
				}
				return 0;
            }
        }
        public DropDownItemType ItemType
        {
            get { return m_itemType; }
        }
        public T GetObject<T>()
        {
            // Direct cast: a mismatched T throws InvalidCastException.
            return (T)m_item;
        }
        public DropDownItem(object item, DropDownItemType type)
        {
            m_item = item;
            m_itemType = type;
        }

        public override string ToString()
        {
            switch (m_itemType)
            {
                case DropDownItemType.Operation:
                    OperationDetails operationDetails = m_item as OperationDetails;
                    if (operationDetails != null)
                    {
                        return operationDetails.ToString();
                    }
                    break;
            }
            return LanguageManager.GetScreenText("Functions");
        }
    }
}
