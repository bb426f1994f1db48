using System;

namespace LabelDesigner
{
    /// <summary>
    /// Encapsulate information regarding a changed language setting
    /// </summary>
    public class LanguageChangedEventArgs : EventArgs
    {
        /// <summary>
        /// Set once in the constructor and never changed, so every handler sees the same name. A
        /// null name is stored as given.
        /// </summary>
        private readonly string m_languageName;

        /// <summary>
        /// Initializes a new instance of <see cref="LanguageChangedEventArgs"/>.
        /// </summary>
        /// <param name="languageName">The name of the language to which the 
        /// property was changed.</param>
        public LanguageChangedEventArgs(string languageName)
        {
            m_languageName = languageName;
        }

        /// <summary>
        /// The name of the changed language
        /// </summary>        
        public string LanguageName
        {
            get { return m_languageName; }
        }
    }
}
