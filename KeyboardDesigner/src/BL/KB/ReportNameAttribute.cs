namespace KeyboardDesigner.BL.KB
{
    /// <summary>
    /// Class defining a custom attribute.
    /// </summary>
    internal sealed class ReportNameAttribute : System.Attribute
    {
        #region Private attributes

        /// <summary>
        /// Holds the report name exactly as passed to the constructor. It is never changed
        /// afterwards, so an attribute instance reports the same name for its whole lifetime.
        /// </summary>
        private string m_reportName;

        #endregion

        #region Public properties

        /// <summary>
        /// Gets the name of the keyboard report.
        /// </summary>
        public string ReportName
        {
            get { return m_reportName; }
        }

        #endregion

        #region Constructor and finalizer

        /// <summary>
        /// Initializes a new instance of the class.
        /// </summary>
        /// <param name="name">Keyboard report name.</param>
        public ReportNameAttribute(string name)
        {
            m_reportName = name;
        }
        
        #endregion
    }
}
