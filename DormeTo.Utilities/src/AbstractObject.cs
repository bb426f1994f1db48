using System;

namespace DormeTo.Utilities
{
    /// <summary>
    /// Base of every named object in the DormeTo namespace: a name and disposal that derived
    /// classes extend through Dispose(bool).
    /// </summary>
    [Serializable]
    public abstract class AbstractObject : IDisposable
    {
        private string m_name = string.Empty;

        /// <summary>
        /// Name of the object; collections look their members up by it.
        /// </summary>
        public string Name
        {
            get { return m_name; }
            set { m_name = value; }
        }

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Derived classes release their own objects here and then call base.Dispose(disposing).
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
        }

        public override string ToString()
        {
            return m_name;
        }
    }
}
