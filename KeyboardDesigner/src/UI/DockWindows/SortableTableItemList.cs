/*
 * A list of TableItem objects whose subItems property creates a nested list of the same type on
 * first read, so each list can carry one child level, and that one another.
 */
using KeyboardDesigner.BL;

namespace KeyboardDesigner.UI.DockWindows
{
    class SortableTableItemList : System.Collections.Generic.List<KeyboardDesigner.BL.TableItem>
    {
        // Allow Hierarchical Sorting SortableList<TableItem>
        // This will be a Recursive Hierarchical List
        private SortableTableItemList m_subItems;
        public SortableTableItemList subItems
        {
            get
            {
                if (m_subItems == null)
                {
                    m_subItems = new SortableTableItemList();
                }

                return m_subItems;
            }
        }
    }
}
