using KeyboardDesigner.BL.KDUtilities;
using System;
using System.Collections.Generic;

namespace KeyboardDesigner.BL.Language
{
    /// <summary>
    /// Represents the language: type, loaded status
    /// consists of Translation collections
    /// </summary>
    class LanguageTranslation : AbstractObject
    {
        private bool _loaded;
        public bool Loaded
        {
            get
            {
                return _loaded;
            }
        }
        public string LangaugeName
        {
            get
            {
                return Name;
            }
        }
        /// <summary>
        /// One collection per translation type, created on the first string added for that type.
        /// </summary>
        private Dictionary<TranslationType, TranslationCollection> _translations = new Dictionary<TranslationType, TranslationCollection>();
        public LanguageTranslation(string name)
        {
            Name = name;
        }

        /// <summary>
        /// Looks up the translation in the language instance, returns null if not found
        /// </summary>
        /// <param name="type">Type of translation</param>
        /// <param name="resID">Resource id to be looked up</param>
        /// <returns>Translation object if found, else null</returns>
        public Translation GetTranslation(TranslationType type, string resID)
        {
            if(_translations.ContainsKey(type))
            {
                // Resource ids are matched ignoring case under the current culture. An unknown
                // type returns null.
                return _translations[type].LookUp(resID, StringComparison.CurrentCultureIgnoreCase);
            }
            return null;
        }

        /// <summary>
        /// Adds a translation string for the resource id, returns the already added translation if duplicate
        /// </summary>
        /// <param name="type">Translation type</param>
        /// <param name="resID">Recource id of the translation</param>
        /// <param name="screenName">Translated screen text</param>
        public Translation AddString(TranslationType type, string resID, string screenName)
        {
            // Loaded is set before the add, so it stays true even if that add then fails.
            lock(_translations)
            {
                if(!_translations.ContainsKey(type))
                {
                    _translations.Add(type, new TranslationCollection());
                }
                _loaded = true;
            }
            Translation tr;
            try
            {
                // Only creating the collection is under the lock. Adding the translation happens
                // outside it.
                tr = _translations[type].AddTranslation(resID, screenName);
            }
            catch(KDException)
            {
                // On a duplicate id the first translation is kept and returned. The new screen
                // text is logged and discarded. Other exceptions propagate.
                KDLogger.WriteEntry("Duplicate translation found for '" + resID + "' in language '" + Name + "'");
                return _translations[type][resID];
            }
            return tr;
        }

        protected override void Dispose(bool disposing)
        {
            // Collections are disposed only when disposing is true, but the map is dropped either
            // way. Later lookups or adds throw NullReferenceException.
            if(disposing && _translations != null)
            {
                foreach(TranslationCollection collection in _translations.Values)
                {
                    collection.Dispose();
                }
                _translations.Clear();
            }
            _translations = null;
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// The event arguments pass the parameters during the time the language change event is raised
    /// </summary>
    class LanguageChangedEventArgs : EventArgs
    {
        private readonly LanguageTranslation _language;
        /// <summary>
        /// The language is stored as given and may be null.
        /// </summary>
        public LanguageChangedEventArgs(LanguageTranslation language)
        {
            _language = language;
        }
        public LanguageTranslation Language
        {
            get
            {
                return _language;
            }
        }
    }
}
