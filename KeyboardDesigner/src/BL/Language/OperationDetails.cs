using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.KeyboardUI;
using System;
using System.Collections.Generic;

namespace KeyboardDesigner.BL.Language
{
    /// <summary>
    /// A specialized type from Operation which also used by the Designer to create the treeview
    /// with operations group and operations
    /// </summary>
    [Serializable]
    class OperationDetails : Operation, TreeItemHelper
    {
        /// <summary>
        /// Consumed flags are kept per document, keyed by the document's hash code. Documents with
        /// equal hash codes share a flag, and no entry is removed here.
        /// </summary>
        private readonly Dictionary<int, bool> _consumed = new Dictionary<int, bool>();
        /// <summary>
        /// Maximums start at -1 while minimums start at 0, so an unset range has its maximum below
        /// its minimum.
        /// </summary>
        private long _max_range_1 = -1;
        private long _max_range_2 = -1;

        /// <summary>
        /// Constructor for the object, creates the Initial default parameters for range 1 and 2
        /// as the default values, as 0
        /// </summary>
        /// <param name="ID">operation ID</param>
        /// <param name="name">Operation Name/description</param>
        public OperationDetails(int ID, string name) : base(ID, name)
        {
            Default_1 = Default_1;
            Default_2 = Default_2;
        }

        /// <summary>
        /// Base operation if this operation is read only, if it's null means it's editable
        /// otherwise it's derived from the base operation and can be edited from the UI
        /// </summary>
        public OperationDetails BaseOperation
        {
            get;
            set;
        }

        /// <summary>
        /// Querires if the base operation is loaded, true - loaded, false otherwise
        /// </summary>
        public bool IsBaseOperationLoaded
        {
            get
            {
                return !(BaseOperation == null);
            }
        }

        public long Max_range_2
        {
            get { return _max_range_2; }
            set { _max_range_2 = value; }
        }
        public long Max_range_1
        {
            get { return _max_range_1; }
            set { _max_range_1 = value; }
        }
        public long Min_range_2
        {
            get;
            set;
        }
        public long Min_range_1
        {
            get;
            set;
        }
        public long Default_1
        {
            get;
            set;
        }
        public long Default_2
        {
            get;
            set;
        }

        /// <summary>
        /// true  - Singular operation associated with the key, this can not be applied if the same operation
        ///         is already applied on some other key in the design
        /// false - No restriction on number of keys having the same operation on the design
        /// </summary>
        public bool Singular
        {
            get;
            set;
        }

        /// <summary>
        /// Returns the id of the operation
        /// </summary>
        public int OperationID
        {
            get
            {
                return base.OperationID;
            }
            // The value is ignored; the id is fixed when the object is constructed.
            set
            {
                //Do nothing
            }
        }

        /// <summary>
        /// Level is ignored. ByName gives "name (304)"; any other sort gives "304:- name".
        /// </summary>
        public string ToString(SortType type, int level)
        {
            string text = LanguageManager.GetOperationText(OperationName);
            string ID_Text = Name;
            switch (type)
            {
                case SortType.ByName:
                    return string.Format("{0} ({1})", text, ID_Text);
                case SortType.ByOperationID:
                default:
                    return string.Format("{0}:- {1}", ID_Text, text);
            }
        }

        /// <summary>
        /// Null or any other type makes this item sort after it. ByName compares translated texts,
        /// so the order follows the current language.
        /// </summary>
        public int CompareTo(object obj, SortType type, int level)
        {
            OperationDetails detObj = obj as OperationDetails;
            if (detObj == null)
            {
                return 1;
            }

            string myText = LanguageManager.GetOperationText(OperationName);
            string otherText = LanguageManager.GetOperationText(detObj.OperationName);
            switch (type)
            {
                case SortType.ByName:
                    return myText.CompareTo(otherText);
                case SortType.ByOperationID:
                default:
                    // Ids are compared as numbers, so 20 sorts before 100.
                    return OperationID.CompareTo(detObj.OperationID);
            }
        }

        /// <summary>
        /// Describes if the operation is singleton and can only be associated with one key on the design
        ///         true, if singleton, false, otherwise
        /// </summary>
        public bool IsSingleton
        {
            get;
            set;
        }

        /// <summary>
        /// Queries status of the object if it's been consumed or not,  this is used by the
        /// UI to create a list of operations that does not include this operation if already
        /// consumed, when a doucument is active
        /// </summary>
        /// <returns>true - operation is consumed, false otherwise</returns>
        public bool GetIsConsumed(IKeyboard doc)
        {
            // No document means not consumed. A document seen for the first time also reads as not
            // consumed.
            if(doc == null)
            {
                return false;
            }
            return _consumed.ContainsKey(doc.GetHashCode()) && _consumed[doc.GetHashCode()];
        }

        /// <summary>
        /// Sets the status of Consumed, this flag is valid only for singleton operations
        /// </summary>
        /// <param name="consumed">true - operation is consumed
        ///                        false - operation wills show up to be used in tree</param>
        public void SetIsConsumed(IKeyboard doc, bool consumed)
        {
            if(doc == null)
            {
                return;
            }
            // The first call for a document adds its flag; later calls overwrite it.
            if(!_consumed.ContainsKey(doc.GetHashCode()))
            {
                _consumed.Add(doc.GetHashCode(), consumed);
                return;
            }
            _consumed[doc.GetHashCode()] = consumed;
        }

        public bool UpdateItem()
        {
            return true;
        }

        public int ID
        {
            get
            {
                return OperationID;
            }
        }
    }
}
