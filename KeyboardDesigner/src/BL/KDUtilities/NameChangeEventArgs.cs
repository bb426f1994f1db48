using System;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// A pending rename. AbstractCollection.BeforeChildNameChange reads ChangedObject and NewName
    /// to update its name list, and ChangedObject must be of the collection's item type or that
    /// cast throws. Cancel starts as defaultCancel, and what a true value does is left to the code
    /// that raises the rename.
    /// </summary>
    internal class NameChangeEventArgs : EventArgs
    {
        private readonly AbstractObject m_obj;
        private readonly string m_name;
        private bool m_cancel;
        /// <summary>
        /// Initellizes a new instance of NameChangeEventArgs class.
        /// </summary>
        /// <param name="obj">Object that is changed name.</param>
        /// <param name="name">The new name.</param>
        /// <param name="defaultCancel">Default value for Cancel property.</param>
        public NameChangeEventArgs(AbstractObject obj, string name, bool defaultCancel)
        {
            m_name = name;
            m_obj = obj;
            Cancel = defaultCancel;
        }
        /// <summary>
        /// Gets the object that is changing name.
        /// </summary>
        public AbstractObject ChangedObject
        {
            get
            {
                return m_obj;
            }
        }
        /// <summary>
        /// Gets the new name of the object.
        /// </summary>
        public string NewName
        {
            get
            {
                return m_name;
            }
        }
        /// <summary>
        /// Gets/sets whether to cancel the name change request.
        /// </summary>
        public bool Cancel
        {
            get
            {
                return m_cancel;
            }
            set
            {
                m_cancel = value;
            }
        }
    }
}
