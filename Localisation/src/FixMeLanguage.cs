/*
 * Compares one language's stored translations with the texts a caller supplies and writes an
 * annotated XML translation file. The constructor loads the screen and data dictionaries and the
 * duplicate lists through Translate.LoadTranslation, then builds a languages/language element that
 * holds two translations elements, one per text kind. Each AddScreenText or AddDataText call then
 * appends either a text element with the stored translation or a MISSING comment. DetectDuplicates
 * must run after those calls, because it searches the already written text elements and inserts
 * DUPE comments after them. SaveXml writes the document, and NeedsFixing tells whether any MISSING
 * or DUPE comment was written.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;

namespace Localisation
{
    /// <summary>
    /// Fix me Language distinguishes the missing translations and duplicate translations.
    ///  </summary>
    internal class FixMeLanguage
    {
        private readonly Dictionary<string, string> _screenTexts = new Dictionary<string, string>();
        private readonly Dictionary<string, string> _dataTexts = new Dictionary<string, string>();
        /// <summary>
        /// DetectDuplicates reads each entry as the key at index 0 and the translation at index 1.
        /// </summary>
        private readonly List<string[]> _duplicateScreenTexts = new List<string[]>(); 
        private readonly List<string[]> _duplicateDataTexts = new List<string[]>();

        private readonly XDocument _outfile = new XDocument();
        private XElement _outScreenTextNode; 
        private XElement _outDataTextNode;
        /// <summary>
        /// Set only when a MISSING or DUPE comment is written, and never cleared.
        /// </summary>
        private bool _needFixing;

        public FixMeLanguage(string languagesPath, string language)
        {
            Translate.LoadTranslation(languagesPath, language, _screenTexts, _dataTexts, _duplicateScreenTexts, _duplicateDataTexts);
            
            XElement outNode = new XElement("languages");
            outNode.SetAttributeValue("file_version", "1.0");
            _outfile.Add(outNode);

            XElement outLang = new XElement("language");
            outLang.SetAttributeValue("name", language);
            outLang.SetAttributeValue("default_country", getDefaultCountry(language));
            outNode.Add(outLang);

            _outScreenTextNode = new XElement("translations");
            _outScreenTextNode.SetAttributeValue("type", "screen_texts");
            outLang.Add(_outScreenTextNode);

            _outDataTextNode = new XElement("translations");
            _outDataTextNode.SetAttributeValue("type", "data");
            outLang.Add(_outDataTextNode);
        }

        public void AddScreenText(string key, string value)
        {
            AddText(key, value, _outScreenTextNode, _screenTexts);
        }
        public void AddDataText(string key, string value)
        {
            AddText(key, value, _outDataTextNode, _dataTexts);
        }

        public void AddText(string key, string value, XElement outputNode, Dictionary<string, string> texts)
        {
            // For key "Save" stored as "Speichern", this writes value="Save"
            // translation="Speichern". For an unknown key it wraps the caller's value in a
            // comment, so no text element exists for that key.
            if (texts.ContainsKey(key))
            {
                var node = new XElement("text");
                node.SetAttributeValue("value", key);
                node.SetAttributeValue("translation", texts[key]);
                outputNode.Add(node);
            }
            else
            {
                var node = new XElement("text");
                node.SetAttributeValue("value", key);
                node.SetAttributeValue("translation", value);

                var comment = new XComment(string.Format(" MISSING {0}", node.ToString()));
                outputNode.Add(comment);
                _needFixing |= true;
            }
        }

        public void DetectDuplicates()
        {
            DetectDuplicates(_outScreenTextNode, _duplicateScreenTexts);
            DetectDuplicates(_outDataTextNode, _duplicateDataTexts);
        }

        private void DetectDuplicates(XElement outTextNode, List<string[]> texts)
        {
            foreach (var translation in texts)
            {
                var key = translation[0];
                var value = translation[1];

                // Only the first text element with this key is compared. Keys with no text
                // element, including missing ones, are skipped, as are duplicates whose
                // translation equals the written one.
                var outputNode = outTextNode.Elements("text").FirstOrDefault(e => (string)e.Attribute("value") == key);

                if (outputNode != null && value != outputNode.Attribute("translation").Value)
                {
                    var node = new XElement("text");
                    node.SetAttributeValue("value", key);
                    node.SetAttributeValue("translation", value);

                    var comment = new XComment(string.Format(" DUPE {0}", node.ToString()));

                    outputNode.AddAfterSelf(comment);
                    _needFixing |= true;
                }
            }
        }

        public void SaveXml(string fullpath)
        {
            _outfile.Save(fullpath);
        }

        public bool NeedsFixing => _needFixing;

        /// <summary>
        /// Maps the listed language names to a country, and any other name gives "Unknown".
        /// </summary>
        private string getDefaultCountry(string language)
        {
            switch (language)
            {
                case "English": return "UK";
                case "Deutsch": return "Germany";
                case "Español": return "Spain";
                case "Français": return "France";
                case "Italiano": return "Italy";
                case "Nederlands": return "Netherlands";
                default: return "Unknown";
            }

        }
    }
}
