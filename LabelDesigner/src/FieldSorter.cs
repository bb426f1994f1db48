/*
 * Orders label fields by ascending or descending ZOrder. FieldSorter compares untyped objects for
 * non-generic collections, and LabelFieldSorter adds a typed comparison for LabelField lists. Each
 * class hands out one shared instance through Instance, so setting Ascending on it changes the
 * order for every caller using that instance. In both comparers a null sorts before any field, and
 * two nulls are equal.
 */
using System;
using System.Collections.Generic;
using System.Collections;

namespace LabelDesigner
{
    public class FieldSorter : IComparer
    {
        /// <summary>
        /// The protected constructor keeps callers on this shared instance while still letting
        /// LabelFieldSorter derive from it.
        /// </summary>
        private static FieldSorter m_instance = new FieldSorter();

        private bool m_ascending = true;

        protected FieldSorter() { }

        public bool Ascending
        {
            get { return m_ascending; }
            set { m_ascending = value; }
        }
        
        public static FieldSorter Instance
        {
            get
            {
                return m_instance;
            }
        }

        #region IComparer Members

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
            // Any non-null item that is not a LabelField makes these casts throw
            // InvalidCastException.
            LabelField lfX = (LabelField)x;
            LabelField lfY = (LabelField)y;
            if (Ascending)
            {
                // Math.Sign reduces the difference to -1, 0 or 1; ZOrder 3 against 7 gives -1 here
                // and 1 in the descending branch.
                return Math.Sign(lfX.ZOrder - lfY.ZOrder);
            }
            else
            {
                return Math.Sign(lfY.ZOrder - lfX.ZOrder);
            }
        }

        #endregion
    }

    public class LabelFieldSorter : FieldSorter, IComparer<LabelField>
    {
        /// <summary>
        /// A separate instance, so its Ascending flag is independent of FieldSorter.Instance.
        /// </summary>
        private static LabelFieldSorter m_instance = new LabelFieldSorter();

        private LabelFieldSorter() { }

        /// <summary>
        /// Hides the base Instance so that this class returns its own typed singleton.
        /// </summary>
        new public static LabelFieldSorter Instance
        {
            get
            {
                return m_instance;
            }
        }

        #region IComparer<LabelField> Members

        public int Compare(LabelField x, LabelField y)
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
            if (Ascending)
            {
                return Math.Sign(x.ZOrder - y.ZOrder);
            }
            else
            {
                return Math.Sign(y.ZOrder - x.ZOrder);
            }
        }

        #endregion
    }
}
