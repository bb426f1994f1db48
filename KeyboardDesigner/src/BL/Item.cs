/*
 * Defines the name/value items that populate tables, a TableItem specialisation for numbered table
 * rows, and a typed collection that builds both. TableItem stores its numeric id as the text of
 * Name, keeps extra named fields in a dictionary, and fills its display Value on demand through a
 * handler set by SetupReference. Invalidate clears that value so the next read runs the handler
 * again. TableItem also records in a static map, per keyboard hash code, whether it is consumed,
 * using a key built from its operation id, department, PLU number or id. Tree views use its sort
 * and display methods, which treat items of a table named "plu" by department and PLU number.
 */
using System;
using System.Collections.Generic;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.KeyboardUI;
using System.Drawing.Design;
using System.ComponentModel;

namespace KeyboardDesigner.BL
{
    /// <summary>
    /// A named string value; Value can be changed only by this class and its subclasses.
    /// </summary>
    [Serializable]
    internal class Item : AbstractObject
    {
        #region Properties

        private string _value;
        public string Value
        {
            get { return _value; }
            protected set { _value = value; }
        }

        #endregion

        public Item(string name, string value)
            : base()
        {
            Name = name;
            _value = value;
        }

        #region Methods

        public override string ToString()
        {
            return Name + ": " + Value;
        }

        #endregion

        #region IDisposable Members

        protected override void Dispose(bool disposing)
        {
            _value = null;
            base.Dispose(disposing);
        }

        #endregion

        /// <summary>
        /// The clone shares the same Parent; it is not added to that parent's collection.
        /// </summary>
        public override object Clone()
        {
            Item itm = new Item(Name, Value);
            itm.Parent = Parent;
            return itm;
        }
    }

    /// <summary>
    /// A table row whose Name is the text of its numeric id; ID parses it back.
    /// </summary>
    [Serializable]
    internal class TableItem : Item, IComparable<TableItem>, TreeItemHelper
    {
        #region Data Members

        private readonly Dictionary<string, string> _fields = new Dictionary<string, string>();
        /// <summary>
        /// New items start as singletons; Clone copies the flag.
        /// </summary>
        private bool _singleton = true;
        private int department;
        private int group;
        private long scalePluNumber;
        private ReferenceType m_refType;
        [NonSerialized]
        private OperationData m_operation;
        // list of docs that has this item consumed
        private static Dictionary<int, Dictionary<ulong, bool>> _consumed = new Dictionary<int, Dictionary<ulong, bool>>();

        [NonSerialized]
        private GetTableItemValue m_ValueFillHandler;

        //item validity
        private bool? m_valid = null;

        /// <summary>
        /// Called by the Value getter when no value is cached, with the reference type and
        /// operation given to SetupReference; it is expected to assign the item's value.
        /// </summary>
        public delegate void GetTableItemValue(TableItem item, ReferenceType reference, OperationData operation);

        #endregion

        /// <summary>
        /// The id is formatted with KDGlobal.FormatProvider and the value starts empty, so the fill
        /// handler does not run until Invalidate or ToString(true) sets it to null.
        /// </summary>
        public TableItem(IConvertible id)
            : base(id.ToString(KDGlobal.FormatProvider), string.Empty)
        {
        }

        /// <summary>
        /// Adds the field or overwrites its value, so each field name holds a single value.
        /// </summary>
        public void SetField(string fieldName, string value)
        {
            if (_fields.ContainsKey(fieldName))
                _fields[fieldName] = value;
            else
                _fields.Add(fieldName, value);
        }

        /// <summary>
        /// Returns null for a field that was never set; the string indexer uses the same lookup.
        /// </summary>
        public string GetField(string fieldName)
        {
            if (_fields.ContainsKey(fieldName))
                return _fields[fieldName];
            else
                return null;
        }

        public string ToString(bool refreshCache)
        {
            //get the plu item name form the HashTable
            if (refreshCache)
            {
                // Setting the name to null makes the next Value read call the fill handler again.
                TableItemName = null;
            }
            return ToString();
        }

        public override string ToString()
        {
            try
            {
                // Value "Apple" with ID 12 gives "Apple (12)"; an empty value gives "(12)", except
                // that ID 0 always uses the first form, giving " (0)".
                if (Value.Length > 0 || ID == 0)
                    return string.Format("{0} ({1})", Value, ID);
                else
                    return string.Format("({0})", ID);
            }
            catch (NullReferenceException)
            {
                return string.Empty;
            }
        }

        public override bool Equals(object obj)
        {
            if (obj == null)
                return false;

            // Only an exact TableItem matches, so an instance of a derived type never equals a
            // TableItem; Name, Value and fields are not compared.
            if (obj.GetType() == typeof(TableItem))
            {
                // Equality compares the operation id, id, department and PLU number.
                TableItem other = (TableItem)obj;
                return m_operId == other.m_operId && ID == other.ID &&
                       department == other.department && scalePluNumber == other.scalePluNumber;
            }
            return false;
        }

        /// <summary>
        /// Stores what the Value getter needs to compute the name on demand; the operation and
        /// handler are not serialized.
        /// </summary>
        public void SetupReference(ReferenceType refType, OperationData operation, GetTableItemValue valueFillHanlder)
        {
            m_refType = refType;
            m_operation = operation;
            m_ValueFillHandler = valueFillHanlder;
        }

        #region Properties

        public int Department
        {
            get { return department; }
            set { department = value; }
        }

        public int Group
        {
            get { return group; }
            set { group = value; }
        }

        public long ScalePluNumber
        {
            get { return scalePluNumber; }
            set { scalePluNumber = value; }
        }

        public string this[string fieldName]
        {
            get { return GetField(fieldName); }
            set { SetField(fieldName, value); }
        }

        public string TableItemName
        {
            get
            {
                return Value;
            }
            set
            {
                Value = value;
            }
        }

        public new string Value
        {
            get
            {
                // A null cached value triggers the handler, which is expected to set base.Value.
                // Without a handler, an empty string is returned and the cache stays null.
                if (base.Value == null)
                {
                    if (m_ValueFillHandler != null)
                    {
                        m_ValueFillHandler(this, m_refType, m_operation);
                    }
                    else
                        return string.Empty;
                }
                return base.Value;
            }
            set
            {
                base.Value = value;
            }
        }

        public long ID
        {
            // Throws if Name is not a number, for example after a clone whose Name was changed.
            get { return long.Parse(Name, KDGlobal.FormatProvider); }
        }

        #endregion

        #region IDisposable Members

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                //Free managed resource
                if (_fields != null)
                    _fields.Clear();
            }

            // Call Base Clase
            base.Dispose(disposing);
        }

        #endregion
        #region ICloneable Members

        public override object Clone()
        {
            // The copy gets no reference or fill handler. Reading Value here can itself run this
            // item's handler, so the copy carries the computed name.
            TableItem itm = new TableItem(ID);
            itm.Department = Department;
            itm.Group = Group;
            itm.OperationID = OperationID;
            itm.IsSingleton = IsSingleton;
            itm.ScalePluNumber = ScalePluNumber;
            itm.Parent = Parent;
            itm.TableItemName = TableItemName;
            itm.Value = Value;
            itm.Name = Name;
            foreach (KeyValuePair<string, string> kvp in _fields)
                itm._fields.Add(kvp.Key, kvp.Value);
            return itm;
        }

        #endregion //ICloneable Members

        #region IComparable<TableItem> Members

        public int CompareTo(TableItem other)
        {
            if (other == null)
                return -1;
            // Gives descending id order: this ID 5 against other ID 9 yields Sign(4) = 1, so this
            // item sorts after; a null other sorts after this item.
            return Math.Sign(other.ID - ID);
        }

        #endregion

        #region TreeItemHelper Members

        /// <summary>
        /// Builds the text shown in a tree. For a table named "plu", level 1 and deeper show the
        /// Description field with the scale PLU number. Level 0 shows the department, named from
        /// the table of the base operation with id 301.
        /// </summary>
        public string ToString(SortType type, int level)
        {
            string display = TableItemName;
            string id = ID.ToString();

            Table t = Parent as Table;
            Table plu_section = null;

            ScaleOperation plu_base_oper = null;

            if (t != null && t.Name.Equals("plu", StringComparison.OrdinalIgnoreCase))
            {
                LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();
                if (result.Success)
                {
                    plu_base_oper = result.ReturnObject;
                }

                if (plu_base_oper != null)
                {
                    OperationDetails det = plu_base_oper.OperationsSupported.FindOperation(301);
                    if (det != null)
                    {
                        plu_section = Tables.GetTable(det.Table);
                    }
                }

                if (level > 0)
                {
                    display = GetField("Description");
                    id = scalePluNumber.ToString();
                }
                else
                {
                    // Department 4 first gives display "Department 4" and id "4"; the last
                    // assignment resets display to "4" until the department table supplies a name.
                    id = display = department.ToString();
                    display = "Department " + department;
                    id = display = department.ToString();

                    if (plu_section != null)
                    {
                        // When the department table exists but has no row for this department,
                        // only the bare department number is returned and the sort type is
                        // ignored.
                        TableItem t_item = plu_section[department.ToString()];
                        if (t_item != null)
                            display = t_item.TableItemName;
                        else
                            return id;
                    }
                }
            }

            // Department 4 named "Bakery" gives "Bakery (4)" by name and "4:- Bakery" otherwise;
            // an empty display drops the ":- " suffix.
            switch (type)
            {
                case SortType.ByName:
                    return display + " (" + id + ")";
                default:
                    return id + (string.IsNullOrEmpty(display) ? string.Empty : (":- " + display));
            }
        }

        /// <summary>
        /// Orders items to match the tree text: in a "plu" table, level 1 compares descriptions or
        /// PLU numbers and other levels compare departments. Other tables compare names or ids.
        /// </summary>
        public int CompareTo(object obj, SortType type, int level)
        {
            TableItem o = obj as TableItem;
            if (obj == null)
            {
                return 1;
            }
            else
            {
                Table t = Parent as Table;
                if (t != null && t.Name.Equals("plu", StringComparison.OrdinalIgnoreCase))
                {
                    if (level == 1)
                    {
                        switch (type)
                        {
                            case SortType.ByName:
                                return string.Compare(GetField("Description"), o.GetField("Description"));
                            default:
                                return scalePluNumber.CompareTo(o.scalePluNumber);
                        }
                    }
                    else
                        return department.CompareTo(o.Department);
                }
                switch (type)
                {
                    case SortType.ByName:
                        return TableItemName.CompareTo(o.TableItemName);
                    default:
                        return ID.CompareTo(o.ID);
                }
            }
        }

        public bool IsSingleton
        {
            get { return _singleton; }
            set { _singleton = value; }
        }

        /// <summary>
        /// Get wether the item is consumed by a keyboard
        /// </summary>
        /// <returns></returns>
        public bool GetIsConsumed(IKeyboard doc)
        {
            // should not be null, but if it is do nothing.
            if (doc == null)
                return false;
            // The consumed map is static and keyed by the keyboard's hash code, so every TableItem
            // shares it; an entry that was never set reads as not consumed.
            int docHashCode = doc.GetHashCode();
            ulong uniqueCode = GenerateUniqueCode();
            return _consumed.ContainsKey(docHashCode) && 
                   _consumed[docHashCode].ContainsKey(uniqueCode) &&
                   _consumed[docHashCode][uniqueCode];
        }

        /// <summary>
        /// Sets the item as consumed by a keyboard
        /// </summary>
        public void SetIsConsumed(IKeyboard doc, bool consumed)
        {
            // should not be null, but if it is do nothing.
            if (doc == null)
                return;
            int docHashCode = doc.GetHashCode();
            ulong uniqueCode = GenerateUniqueCode();
            // Creates the per-keyboard map on first use, then adds or overwrites this item's flag,
            // so calling again with false clears it.
            if (!_consumed.ContainsKey(docHashCode))
                _consumed.Add(docHashCode, new Dictionary<ulong, bool>());
            if (!_consumed[docHashCode].ContainsKey(uniqueCode))
                _consumed[docHashCode].Add(uniqueCode, consumed);
            else
                _consumed[docHashCode][uniqueCode] = consumed;
        }

        /// <summary>
        /// Builds the key for the consumed map. Operation 300, department 5, PLU 42: 300 &lt;&lt; 8
        /// = 76800, OR 5 = 76805, shift left 40, OR 42. Other operations shift the operation id
        /// left 48 bits and OR in ID.
        /// </summary>
        private ulong GenerateUniqueCode()
        {
            ulong val = (ulong)m_operId << 8;
            if (m_operId == 300)
            {
                val |= ((uint)department);
                val <<= 40;
                val |= ((uint)scalePluNumber);
            }
            else
            {
                val <<= 40;
                val |= (ulong)ID;
            }
            return val;
        }

        /// <summary>
        /// Get's the hashcode of this item. 
        /// </summary>
        /// <returns>Hashcode of this item.</returns>
        public override int GetHashCode()
        {
            // Operation id 2, ID 7, department 0 and PLU 0 give 2 << 16 = 131072, then 131079. All
            // four fields compared by Equals feed the hash, so equal items hash alike.
            uint uintHash = (uint)(m_operId << 16);

            uintHash = uintHash | (uint)ID | (uint)department | (uint)scalePluNumber;

            return ((int)uintHash);
        }

        //custom members
        private int m_operId;

                //accessors for the custom members
        public int OperationID
        {
            get { return m_operId; }
            set { m_operId = value; }
        }

        public bool UpdateItem()
        {
            //this doesn't really perform any update.
            return false;
        }

        //TreeItemHelper contract
        int TreeItemHelper.ID { get { return ((int)ID); } }

        /// <summary>
        /// Clears both the cached value and the validity, so the next Value or Valid read runs the
        /// fill handler again.
        /// </summary>
        internal void Invalidate()
        {
            m_valid = null;
            base.Value = null;
        }

        public bool Valid { 
            get
            {
                // Reading Value only serves to run the fill handler, which may set the validity;
                // when none is recorded the item counts as valid.
                if (!m_valid.HasValue)
                {
                    bool dummy = Value == null;
                }
                return m_valid.HasValue ? m_valid.Value : true;
            }
            set { m_valid = value; }
        }
        #endregion    
    }

    /// <summary>
    /// A named collection of items; both add methods set the new item's Parent to this collection
    /// before adding it.
    /// </summary>
    [Serializable]
    internal class ItemCollection<T> : AbstractCollection<T> where T : Item
    {
        #region Constructor

        public ItemCollection()
            : base()
        {
        }

        public ItemCollection(string name)
            : base()
        {
            Name = name;
        }

        #endregion

        #region Methods

        public Item AddItem(string name, string value)
        {
            Item itm = new Item(name, value);

            try
            {
                itm.Parent = this;
                // Add throws KDException for a name already present; the new item is then disposed
                // and the existing item with that name is returned instead.
                Add((T)itm);
            }
            catch (KDException)
            {
                string itemName = itm.Name;
                itm.Dispose();
                KDLogger.WriteEntry("An item with id '" + itemName + "' already exists in table '" + Name + "', using previous one.");
                return LookUp(itemName, StringComparison.CurrentCulture);
            } //ignore duplicates

            return itm;
        }

        /// <summary>
        /// Add a table item
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public TableItem AddTableItem(long id)
        {
            // Unlike AddItem, a duplicate id here is logged and raised again as a new KDException
            // wrapping the original, so the caller must handle it.
            TableItem itm = new TableItem(id);

            try
            {
                itm.Parent = this;
                Add((T)(object)itm);
            }
            catch (KDException ex)
            {
                string itemName = itm.Name;
                itm.Dispose();
                KDLogger.WriteEntry("An item with id '" + itemName + "' already exists in table '" + Name + "', using previous one.");
                throw new KDException(GetType().Name + "::AddTableItem", ex);
            }

            return itm;
        }

        #endregion
    }
}
