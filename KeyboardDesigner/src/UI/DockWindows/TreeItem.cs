/*
 * Sorts and describes the items of a tree view. ItemSorter compares TreeItem nodes, passing its
 * sort type and a level (1 when the node's parent is a TreeItem, otherwise 0) down to each node's
 * TreeItemHelper. TreeItem is a TreeNode wrapping a helper, an operation id and an optional table
 * name: UpdateItem rebinds it to the current row of that table, and UpdateDisplayText sets its
 * text from the helper. DepartmentTreeItem is a helper for department numbers under operation 300;
 * it can show a name from the table of operation 301, and it compares and equates by number only.
 */
using System;
using System.Windows.Forms;
using System.Collections;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.UI.DockWindows
{
    class ItemSorter : IComparer
    {
        /// <summary>
        /// Raised only when SortingType is set to a different value, so listeners can re-sort.
        /// </summary>
        public event EventHandler SortChanged;

        private SortType m_sortType;

        public SortType SortingType
        {
            get { return m_sortType; }
            set
            {
                if (value != m_sortType)
                {
                    m_sortType = value;
                    if (SortChanged != null)
                        SortChanged(this, EventArgs.Empty);
                }
            }
        }
        /// <summary>
        /// Nulls sort first, and two nulls are equal; otherwise the comparison is left to the first
        /// item.
        /// </summary>
        public int Compare(object x, object y)
        {
            if (x == null && y == null)
            {
                return 0;
            }
            if (x == null)
            {
                return -1;
            }
            if (y == null)
            {
                return 1;
            }
            TreeItem tiX = x as TreeItem;
            // if PARENT is TreeItem then it is a subMenu/child menu
            return tiX.CompareTo(y, m_sortType, (tiX.Parent is TreeItem) ? 1 : 0);
        }
    }
    class TreeItem : TreeNode
    {
        private int m_operationId;
        private TreeItemHelper m_referenceItem;
        /// <summary>
        /// Kept apart from TreeNode.Parent and set only through ParentItem.
        /// </summary>
        private TreeNode m_parent;
        /// <summary>
        /// Empty when the item has no table, and then UpdateItem does no lookup.
        /// </summary>
        private string m_table;
        public int OperationID
        {
            get { return m_operationId; }
        }

        /// <summary>
        /// False when there is no reference item; the same fallback holds for GetIsConsumed below.
        /// </summary>
        public bool IsSingleton
        {
            get { return (m_referenceItem != null) && m_referenceItem.IsSingleton; }
        }

        public bool GetIsConsumed(IKeyboard doc)
        {
            return (m_referenceItem != null) && m_referenceItem.GetIsConsumed(doc);
        }

        public void SetIsConsumed(IKeyboard doc, bool consumed)
        {
            if (m_referenceItem != null)
                m_referenceItem.SetIsConsumed(doc, consumed);
        }

        public TreeNode ParentItem
        {
            get { return m_parent; }
            set { m_parent = value; }
        }

        public TreeItemHelper ReferenceItem
        {
            get { return m_referenceItem; }
        }
        public TreeItem(TreeItemHelper referenceItem, int operationId)
            : this(referenceItem, operationId, string.Empty)
        {
        }
        /// <summary>
        /// The node text starts empty and is filled in later by UpdateDisplayText.
        /// </summary>
        public TreeItem(TreeItemHelper referenceItem, int operationId, string table)
            : base(string.Empty)
        {
            m_operationId = operationId;
            m_referenceItem = referenceItem;
            m_table = table;
        }
        public TreeItem(TreeItemHelper referenceItem)
            : this(referenceItem, 0)
        {
        }
        /// <summary>
        /// Returns whether the node still has live backing. A TableItem with a table name is looked
        /// up again in that table; a match replaces m_referenceItem with the table's current object
        /// and returns true. A miss falls through to the type checks below, which give false for a
        /// TableItem.
        /// </summary>
        internal bool UpdateItem()
        {
            TableItem tableItem = m_referenceItem as TableItem;
            if (tableItem != null && (!string.IsNullOrEmpty(m_table)))
            {
                // Get table 
                Table itemTable = Tables.GetTable(m_table);
                if (itemTable != null)
                {
                    // Operation 300 matches rows by Department and ScalePluNumber; for example,
                    // Department 5 with ScalePluNumber 12 binds to the first row holding both
                    // values. Other operations match by name, ignoring case.
                    if (m_operationId == 300)
                    {
                        foreach (TableItem tableItemFromTable in itemTable)
                        {
                            if (tableItemFromTable.Department == tableItem.Department &&
                                tableItemFromTable.ScalePluNumber == tableItem.ScalePluNumber)
                            {
                                m_referenceItem = tableItemFromTable;
                                return true;
                            }
                        }
                    }
                    else
                    {
                        TableItem tableItemFromTable = itemTable.LookUp(tableItem.Name, StringComparison.OrdinalIgnoreCase);
                        if (tableItemFromTable != null)
                        {
                            // update reference item
                            m_referenceItem = tableItemFromTable;
                            return true;
                        }
                    }
                }
            }
            // A department node counts as valid only while it has child nodes, so an empty one
            // returns false.
            DepartmentTreeItem departmentItem = m_referenceItem as DepartmentTreeItem;
            if(departmentItem != null)
            {
                return Nodes.Count > 0;
            }
            OperationDetails operationDetails = m_referenceItem as OperationDetails;
            if(operationDetails != null)
            {
                return true;
            }
            return false;
        }

        internal void UpdateDisplayText(SortType sort)
        {
            // Level is the TreeNode depth, which is 0 for a root node.
            Text = GetDisplayText(sort, Level);
        }

        // failback method if ReferenceItem is null
        private string GetDisplayText(SortType type, int level)
        {
            if(m_referenceItem != null)
            {
                return m_referenceItem.ToString(type, level);
            }
            return "NONE";
        }

        /// <summary>
        /// A null argument sorts lower, two null references are equal, a node without a reference
        /// sorts before one with a reference, and all other pairs use the helpers' own comparison.
        /// </summary>
        public int CompareTo(object obj, SortType type, int level)
        {
            if(obj == null)
            {
                return 1;   /* x > y */
            }

            TreeItem item = obj as TreeItem;
            if(m_referenceItem == null && item.m_referenceItem == null)
            {
                return 0;   /* x == y */
            }
            if(item.m_referenceItem == null)
            {
                return 1;  /* x > y */
            }
            if (m_referenceItem == null)
            {
                return -1;  /* x < y */
            }
            return m_referenceItem.CompareTo(item.m_referenceItem, type, level);
        }
    }

    class DepartmentTreeItem : TreeItemHelper
    {
        private int m_deptNo;
        private string m_table;
        /// <summary>
        /// Static, so one loaded ScaleOperation is shared by all department items. A failed load
        /// leaves it null, and the next call tries again.
        /// </summary>
        private static ScaleOperation alloperation = null;
        public int DepartmentNo
        {
            get { return m_deptNo; }
        }

        public string Table { get { return m_table; } }

        public DepartmentTreeItem(int departmentNo, string table) : base()
        {
            m_deptNo = departmentNo;
            m_table = table;
        }

        /// <summary>
        /// Always 300; the setter ignores its value.
        /// </summary>
        public int OperationID { get { return 300; } set { } }
        
        // This is not used for sorting - Sorting is the CompareTo method
        public string ToString(SortType type, int level)
        {
            // For department 7: with no table name the result is "7", with a table other than plu
            // it is also "7", and with plu and a row "7" named Apples in operation 301's table it
            // is "7:- Apples". If that row is missing it is "7", and if that table cannot be found
            // it is "7:- 7".
            string plunm = string.Empty;
            string depName = m_deptNo.ToString();
            // Handle for SubMenu 
            if (string.IsNullOrEmpty(m_table)) return depName;
            Table table = Tables.GetTable(m_table);
            Table plutable = null;
            if (table != null)
            {
                if (table.Name.Equals("plu", StringComparison.OrdinalIgnoreCase))
                {
                    // Load the Shortkeymapping Tablename for this operation
                    if (plutable == null)
                    {
                        if (alloperation == null)
                        {
                            // Load Operation from File
                            KeyboardDesigner.BL.KDUtilities.LoadResult<ScaleOperation> loadOperation = ScaleOperation.LoadOperation();
                            if (loadOperation.Success)
                            {
                                alloperation = loadOperation.ReturnObject;
                            }

                        }
                        if(alloperation != null)
                        {
                            // Operation 301 names the table from which department names are read.
                            OperationDetails operationDetail = alloperation.OperationsSupported.FindOperation(301);
                            if (operationDetail != null)
                            {
                                plutable = Tables.GetTable(operationDetail.Table);
                            }
                        }
                    }
                    plunm = depName = depName;
                    if(plutable != null) {
                        // Get Table Item from plu
                        var x = plutable[depName];
                        if(x != null)
                        {
                            plunm = x.TableItemName;
                        }
                        else
                        {
                            return depName;
                        }
                    } 
                }
            }
            return depName + ((string.IsNullOrEmpty(plunm)) ? string.Empty : ":- " + plunm);
        }
        // This method will compare TreeItemHelper with/or Department Item 
        public int CompareTo(object obj, SortType type, int level)
        {
            // Anything that is not a department item sorts lower than this one; department items
            // order by number.
            DepartmentTreeItem item = obj as DepartmentTreeItem;
            if(item == null)
            {
                return 1;   /* x > y */
            }
            return m_deptNo.CompareTo(item.m_deptNo);
        }

        /// <summary>
        /// Department items are never singletons or consumed, and SetIsConsumed does nothing.
        /// </summary>
        public bool IsSingleton { get { return false; } }
        public bool GetIsConsumed(IKeyboard doc)
        {
            return false;
        }
        public void SetIsConsumed(IKeyboard doc, bool consumed)
        {
        }
        public int ID { get { return m_deptNo; } }

        public bool UpdateItem()
        {
            return true;
        }

        /// <summary>
        /// Equality and the hash code below both use only the department number, so items with the
        /// same number but different tables are equal.
        /// </summary>
        public override bool Equals(object obj)
        {
            DepartmentTreeItem item = obj as DepartmentTreeItem;
            if (item == null) return false;

            return m_deptNo.Equals(item.m_deptNo);
        }

        public override int GetHashCode()
        {
            return m_deptNo.GetHashCode();
        }

    }
}
