using KeyboardDesigner.UI.DockWindows;
using KeyboardDesigner.UI.KeyboardUI;
using System;
namespace KeyboardDesigner.BL.Language
{
    /// <summary>
    /// The derived class represent the opeartion groups
    /// Each opearion is associated with a group/cateogry, this type represents the
    /// cateogry on the scaling file, they are hard coded into the application, and the
    /// scaling file has information about CategoryID and the CategoryText
    /// CategoryType class represent the CategoryID and the resID for the Screen text
    /// </summary>
    [Serializable]
    class CategoryType : TreeItemHelper,
                         IComparable, IComparable<CategoryType>, IEquatable<CategoryType>
    {
        /// <summary>
        /// Category ID
        /// </summary>
        public int CategoryID { get; set; }

        /// <summary>
        /// The CategoryText i.e. resID for getting the locale based screen text
        /// </summary>
        public string ScreenName { get; set; }

        /// <summary>
        /// Categories are ordered by translated screen text but compared for equality by
        /// CategoryID. Two categories with the same text compare as 0 without being equal.
        /// </summary>
        public int CompareTo(object obj)
        {
            return this.CompareTo(obj, SortType.ByName, 0);
        }

        public string ToString(SortType type, int level)
        {
            return LanguageManager.GetCategoryText(ScreenName);
        }

        public int CompareTo(object obj, SortType type, int level)
        {
            CategoryType detObj = obj as CategoryType;
            if (detObj != null)
            {
                return LanguageManager.GetCategoryText(ScreenName).CompareTo(LanguageManager.GetCategoryText(detObj.ScreenName));
            }
            // Null or any other type compares as equal, not as less or greater.
            return 0;
        }

        public int CompareTo(CategoryType other)
        {
            return CompareTo(other, SortType.ByName, 0);
        }

        /// <summary>
        /// Equality and the hash code both use only CategoryID, so ScreenName doesn't affect use as
        /// a dictionary key.
        /// </summary>
        public override bool Equals(object obj)
        {
            return Equals(obj as CategoryType);
        }

        public bool Equals(CategoryType other)
        {
            if(other == null)
            {
                return false;
            }
            return CategoryID.Equals(other.CategoryID);
        }

        public override int GetHashCode()
        {
            return CategoryID.GetHashCode();
        }

        public bool IsSingleton
        {
            get { return false; }
        }

        public bool GetIsConsumed(IKeyboard doc)
        {
            return false;
        }

        public void SetIsConsumed(IKeyboard doc, bool consumed)
        {
        }

        public int ID
        {
            get { return CategoryID; }
        }

        /// <summary>
        /// Categories carry no operation; the setter ignores its value.
        /// </summary>
        public int OperationID
        {
            get
            {
                return 0;
            }
            set
            {
                //Do Nothing
            }
        }

        public bool UpdateItem()
        {
            return true;
        }
    }
}
