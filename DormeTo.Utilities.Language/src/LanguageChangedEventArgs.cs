/*
 * Carries the newly selected language to LanguageChanged handlers, together with a ForceTranslate
 * flag. LanguageCollection.TranslateNow sets the flag to true, and ordinary language changes leave
 * it false.
 */
using System;

namespace DormeTo.Utilities.Language
{
    public class LanguageChangedEventArgs : EventArgs
    {
        private readonly LanguageTranslation _language;
        private bool m_Force;
        public bool ForceTranslate
        {
            get { return m_Force; }
        }
        public LanguageChangedEventArgs(LanguageTranslation language)
        {
            _language = language;
        }
        public LanguageChangedEventArgs(LanguageTranslation language, bool forceful) : this(language)
        {
            m_Force = forceful;
        }
        public LanguageTranslation Language
        {
            get { return _language; }
        }
    }
}
