using System;

namespace DormeTo.Utilities
{
    ///<summary>
    /// NameChangedEventArgs: Custom event argument class for
    /// onObjectNameChanged event which is fired on any objects
    /// derived from AbstractObject when AbstractObject.Name 
    /// value is changed.
    ///</summary>
    public class NameChangeEventArgs : EventArgs
    {
        private readonly AbstractObject m_obj;
        private readonly string m_name;
        private bool m_cancel;

        /// <summary>
        /// Cancel is not set here and starts as false.
        /// </summary>
        public NameChangeEventArgs(AbstractObject obj, string name)
        {
            m_name = name;
            m_obj = obj;
        }

        ///<summary>
        /// Gets the new object that is changed.
        ///</summary>
        public AbstractObject ChangedObject
        {
            get { return m_obj; }
        }

        ///<summary>
        /// Gets the new name of the object.
        ///</summary>
        public string NewName
        {
            get { return m_name; }
        }

        ///<summary>
        /// If true: then the objects name will not change.
        ///</summary>
        public bool Cancel
        {
            // Handlers set this to true to veto the rename. Whether the veto is honoured depends
            // on the code that raises the event.
            get { return m_cancel; }
            set { m_cancel = value; }
        }
    }
}
