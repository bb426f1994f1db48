/*
 * Holds one language's translations grouped by type name, each group a TranslationCollection.
 * LanguageCollection fills it through AddString while loading a file and reads it through
 * GetTranslation for the current language.
 */
using System;
using System.Collections.Generic;

namespace DormeTo.Utilities.Language
{
    public class LanguageTranslation : AbstractObject
    {
        public bool Loaded
        {
            get {
                return _loaded;
            }
        }
        
        public LanguageTranslation(string name)
        {
            Name = name;
        }

        public string LanguageName
        {
            get { return Name; }
        }

        private Dictionary<string, TranslationCollection> _translations = new Dictionary<string,TranslationCollection>();
        private bool _loaded = false;
        public Translation GetTranslation(string type, string lookFor)
        {
            if(_translations.ContainsKey(type))
            {
                // Keys are matched ignoring case in the current culture, and an unknown type gives
                // null.
                return _translations[type].Find(lookFor, StringComparison.CurrentCultureIgnoreCase);
            }
            return null;
        }

        public Translation AddString(string type, string resId, string screenName)
        {
            lock (_translations)
            {
                if (!_translations.ContainsKey(type))
                {
                    _translations.Add(type, new TranslationCollection());
                }
                // Loaded turns true as soon as any string of any type has been added.
                _loaded = true;
            }
            Translation ret;
            try
            {
                // If AddTranslation throws ArgumentException, the entry already stored under resId
                // is returned instead of the new one.
                ret = _translations[type].AddTranslation(resId, screenName);
            }
            catch(ArgumentException)
            {
                return (_translations[type])[resId];
            }
            return ret;
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && _translations != null)
            {
                foreach (TranslationCollection col in _translations.Values)
                {
                    col.Dispose();
                }
                _translations.Clear();
            }
            _translations = null;
            base.Dispose(disposing);
        }
    }
}
