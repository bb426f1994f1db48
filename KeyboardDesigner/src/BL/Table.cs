using System;
using System.Collections.Generic;

namespace KeyboardDesigner.BL
{
    /// <summary>
    /// Root object for Tables
    /// </summary>
    /// <remarks>
    /// These are Plu Department/Finished Dish/Financial data items
    /// </remarks>
    internal class Table : ItemCollection<TableItem>
    {
        #region Contructors

        /// <summary>
        /// Table constructor
        /// </summary>        
        /// <param name="tableName">The tableName argument</param>
        public Table(String tableName) : base(tableName) { }

        #endregion

        /// <summary>
        /// Get all Table Items in this Table as an array
        /// </summary>
        public String[] GetAllTableItems()
        {
            // Returns one string per item in enumeration order; duplicates are kept.
            List<String> itemsList = new List<String>();

            foreach (TableItem item in this)
            {
                itemsList.Add(item.ToString());
            }

            return itemsList.ToArray();
        }

        /// <summary>
        /// Get all Department for PLU tables
        /// </summary>
        public String[] GetAllPLUDepartments()
        {
            List<String> itemsList = new List<String>();
            String s;

            foreach (TableItem item in this)
            {
                // Departments are formatted with the shared format provider; first-seen order is
                // kept and repeats are dropped.
                s = item.Department.ToString(KDUtilities.KDGlobal.FormatProvider);
                if (!itemsList.Contains(s))
                    itemsList.Add(s);
            }

            return itemsList.ToArray();
        }

        /// <summary>
        /// Get all PLU
        /// </summary>
        /// <param name="department">The department to check</param>
        public String[] GetAllPLUFromDepartment(long department)
        {
            List<String> itemsList = new List<String>();
            String desc;
            String entry;

            foreach (TableItem item in this)
            {
                desc = item.GetField("Description");
                // An item whose Description is null maps to an empty string, so at most one empty
                // entry is listed. Description "Apples" with scale PLU 42 gives "Apples (42)".
                entry = desc == null ? String.Empty : (desc + " (" + item.ScalePluNumber + ")");
                if (!itemsList.Contains(entry) && item.Department == department)
                    itemsList.Add(entry);
            }

            return itemsList.ToArray();
        }

    }
}
