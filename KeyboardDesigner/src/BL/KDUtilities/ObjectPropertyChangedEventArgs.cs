/*
 * Extends the standard property-changed arguments with the old and new values and a settable
 * Cancel flag. AbstractObject.OnPropertyChange returns Cancel after its handlers run, so a handler
 * can veto a change.
 */
using System.ComponentModel;

namespace KeyboardDesigner.BL.KDUtilities
{
    internal class ObjectPropertyChangedEventArgs : PropertyChangedEventArgs
    {
        private readonly object m_value;
        private readonly object m_oldValue;
        private bool m_cancel;

        public ObjectPropertyChangedEventArgs(string name, object oldValue, object value, bool defaultCancel)
            : base(name)
        {
            m_value = value;
            m_oldValue = oldValue;
            m_cancel = defaultCancel;
        }

        public object Value
        {
            get
            {
                return m_value;
            }
        }
        public object OldValue
        {
            get
            {
                return m_oldValue;
            }
        }
        /// <summary>
        /// Starts at the defaultCancel passed to the constructor; AbstractObject passes false in
        /// both places that create these arguments.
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
