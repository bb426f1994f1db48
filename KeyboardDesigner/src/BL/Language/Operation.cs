using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using System;

namespace KeyboardDesigner.BL.Language
{
    /// <summary>
    /// The class reprsent the operations in the scaling file
    /// It describes most of the properties for support of the operation
    /// limit, reference limits and number of refereces required
    /// </summary>
    [Serializable]
    class Operation : AbstractObject
    {
        private readonly int _id;
        private string _reference_1 = "";
        private string _reference_2 = "";
        private readonly CategoryType _category = new CategoryType();
        private readonly string _operationName = "";

        /// <summary>
        /// Constructor the creates the Operation for a defined operation ID and the description
        /// </summary>
        /// <param name="ID">Operation ID</param>
        /// <param name="name">Operation description/name</param>
        public Operation(int ID, string name)
        {
            // Name holds the id as invariant text (304 becomes "304").
            _id = ID;
            Name = ID.ToString("0", KDGlobal.FormatProvider);
            _operationName = name;
        }

        /// <summary>
        /// Cosntructor words only for derived classes, needs the name of the operation for derived classes
        /// </summary>
        /// <param name="name"></param>
        public Operation(string name)
        {
            Name = name;
        }

        /// <summary>
        /// Sets the cateogry to which the eoperation belongs to, this is to show the operations in
        /// difference groups on the level of treeview on the designer
        /// </summary>
        /// <param name="category"></param>
        /// <param name="screenName"></param>
        public void SetCategory(int category, string screenName)
        {
            _category.CategoryID = category;
            _category.ScreenName = screenName;
        }

        protected override void Dispose(bool disposing)
        {
            // After Dispose the references are null, so IsReferenceRequired throws
            // NullReferenceException.
            _reference_1 = null;
            _reference_2 = null;
            Table = null;
            base.Dispose(disposing);
        }

        /// <summary>
        /// Operation name
        /// </summary>
        public string OperationName
        {
            get { return _operationName; }
        }

        /// <summary>
        /// Operation ID
        /// </summary>
        public int OperationID
        {
            get { return _id; }
        }

        /// <summary>
        /// Object representing the operation cateogry and the description of the cateogry
        /// </summary>
        public CategoryType Category
        {
            get { return _category; }
        }

        /// <summary>
        /// Describes the Reference 1 type, if there are multiple reference types, they are described
        /// in a single string separated by comma
        /// </summary>
        public string Reference_1
        {
            get { return _reference_1; }
            set { _reference_1 = value; }
        }
        /// <summary>
        /// Describes the Reference 2 type, if there are multiple reference types, they are described
        /// in a single string separated by comma
        /// </summary>
        public string Reference_2
        {
            get { return _reference_2; }
            set { _reference_2 = value; }
        }

        /// <summary>
        /// Describes the tablename to which the referneces belog when virtual link is used
        /// </summary>
        public string Table { get; set; }

        /// <summary>
        /// Querierd the referene availability
        /// true  - referene available
        /// false - referene not available
        /// </summary>
        /// <param name="refType"></param>
        /// <returns></returns>
        public bool IsReferenceRequired(ReferenceType refType)
        {
            // A reference counts as required when its text is non-empty. A null reference throws
            // here.
            switch (refType)
            {
                case ReferenceType.Reference1:
                    return Reference_1.Length > 0;
                case ReferenceType.Reference2:
                    return Reference_2.Length > 0;
                default:
                    return false;
            }
        }

        public override string ToString()
        {
            // The scaling data is loaded on every call. If loading fails or the id isn't found,
            // only "(304)" style text is returned. Otherwise the result is "<translated name>
            // (304)".
            LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();
            if(result.Success)
            {
                ScaleOperation operation = result.ReturnObject;
                OperationDetails detail = operation.OperationsSupported.FindOperation(_id);
                if(detail != null)
                {
                    return string.Format("{0} ({1})", LanguageManager.GetOperationText(detail.OperationName), _id.ToString(KDGlobal.FormatProvider));
                }
            }
            return string.Format("({0})", _id.ToString(KDGlobal.FormatProvider));
        }
    }
}
