using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace Localisation
{
    /// <summary>
    /// Translates the program's screen and data texts through the language files in the languages
    /// folder (one "&lt;Language&gt;.xml" per language, in the format FixMeLanguage writes).
    /// A text with no translation is returned unchanged.
    /// </summary>
    public static class Translate
    {
        private static Dictionary<string, string> _screenTexts = new Dictionary<string, string>();
        private static Dictionary<string, string> _dataTexts = new Dictionary<string, string>();

        /// <summary>
        /// Loads the translations of one language; later lookups use them.
        /// </summary>
        public static void Initialise(string languagesPath, string language)
        {
            var screenTexts = new Dictionary<string, string>();
            var dataTexts = new Dictionary<string, string>();
            LoadTranslation(languagesPath, language, screenTexts, dataTexts, new List<string[]>(), new List<string[]>());
            _screenTexts = screenTexts;
            _dataTexts = dataTexts;
        }

        public static string GetScreenText(string text)
        {
            return GetText(_screenTexts, text);
        }

        public static string GetDataText(string text)
        {
            return GetText(_dataTexts, text);
        }

        private static string GetText(Dictionary<string, string> texts, string text)
        {
            string translation;
            if (text != null && texts.TryGetValue(text, out translation))
            {
                return translation;
            }
            return text;
        }

        /// <summary>
        /// Reads "&lt;languagesPath&gt;\&lt;language&gt;.xml" into the screen and data dictionaries.
        /// A key met again with another translation keeps the first one and is listed as
        /// [key, other translation] in the duplicate lists. A language with no file has no
        /// translations.
        /// </summary>
        public static void LoadTranslation(string languagesPath, string language, Dictionary<string, string> screenTexts, Dictionary<string, string> dataTexts, List<string[]> duplicateScreenTexts, List<string[]> duplicateDataTexts)
        {
            string file = GetFileName(languagesPath, language);
            if (!File.Exists(file))
            {
                return;
            }

            XDocument document = XDocument.Load(file);
            foreach (XElement translations in document.Root.Elements("language").Elements("translations"))
            {
                bool isScreen = (string)translations.Attribute("type") == "screen_texts";
                bool isData = (string)translations.Attribute("type") == "data";
                if (!isScreen && !isData)
                {
                    continue;
                }

                foreach (XElement text in translations.Elements("text"))
                {
                    string key = (string)text.Attribute("value");
                    string translation = (string)text.Attribute("translation");
                    if (key == null || translation == null)
                    {
                        continue;
                    }

                    Dictionary<string, string> texts = isScreen ? screenTexts : dataTexts;
                    string known;
                    if (!texts.TryGetValue(key, out known))
                    {
                        texts.Add(key, translation);
                    }
                    else if (known != translation)
                    {
                        (isScreen ? duplicateScreenTexts : duplicateDataTexts).Add(new[] { key, translation });
                    }
                }
            }
        }

        /// <summary>
        /// Writes a "fix me" copy of each language file into outFolder holding every key known in
        /// any of the languages, with the missing and conflicting entries marked; files that need
        /// no fixing are not written.
        /// </summary>
        public static void NormaliseFiles(string languagesPath, string[] languages, string outFolder)
        {
            var screenKeys = new Dictionary<string, string>();
            var dataKeys = new Dictionary<string, string>();
            foreach (string language in languages)
            {
                var screenTexts = new Dictionary<string, string>();
                var dataTexts = new Dictionary<string, string>();
                LoadTranslation(languagesPath, language, screenTexts, dataTexts, new List<string[]>(), new List<string[]>());
                foreach (string key in screenTexts.Keys.Where(k => !screenKeys.ContainsKey(k))) screenKeys.Add(key, key);
                foreach (string key in dataTexts.Keys.Where(k => !dataKeys.ContainsKey(k))) dataKeys.Add(key, key);
            }

            Directory.CreateDirectory(outFolder);
            foreach (string language in languages)
            {
                var fixMe = new FixMeLanguage(languagesPath, language);
                foreach (var key in screenKeys.Keys.OrderBy(k => k, StringComparer.Ordinal)) fixMe.AddScreenText(key, key);
                foreach (var key in dataKeys.Keys.OrderBy(k => k, StringComparer.Ordinal)) fixMe.AddDataText(key, key);
                fixMe.DetectDuplicates();
                if (fixMe.NeedsFixing)
                {
                    fixMe.SaveXml(GetFileName(outFolder, language));
                }
            }
        }

        private static string GetFileName(string folder, string language)
        {
            return Path.Combine(folder, language + ".xml");
        }
    }
}
