using System.ComponentModel;

namespace DormeTo.Utilities
{
    ///<summary>
    /// ObjectPropertyChangedEventArgs: Custom event argument class for
    /// onObjectPropertyChanged event which is fired on any objects
    /// derived from AbstractObject when a registered property change
    /// event.
    ///</summary>

    public class ObjectPropertyChangedEventArgs : PropertyChangedEventArgs
    {
        private readonly object m_value;
        private readonly object m_oldValue;
        private bool m_cancel;

        /// <summary>
        /// defaultCancel sets the starting value of Cancel. Handlers can change it to stop the
        /// property change.
        /// </summary>
        public ObjectPropertyChangedEventArgs(string name, object oldValue, object value, bool defaultCancel) : base(name)
        {
            m_value = value;
            m_oldValue = oldValue;
            m_cancel = defaultCancel;
        }

        ///<summary>
        /// Gets the new property value.
        ///</summary>
        public object Value
        {
            get { return m_value; }
        }

        ///<summary>
        /// Gets the old property value.
        ///</summary>
        public object OldValue
        {
            get { return m_oldValue; }
        }

        ///<summary>
        /// If true: then the objects property will not change.
        ///</summary>
        public bool Cancel
        {
            // Cancel is writable so that handlers can veto the change. Whether the veto is
            // honoured depends on the code that raises the event.
            get { return m_cancel; }
            set { m_cancel = value; }
        }
    }
}
