/*
 * Pairs a source string, stored as Name and used as the lookup key, with its translated text and
 * two free-form reference strings read from the file. TranslationCollection builds these pairs and
 * keeps one collection per translation type.
 */
namespace DormeTo.Utilities.Language
{
    public class TranslationCollection : AbstractCollection<Translation>
    {

        public Translation AddTranslation(string value, string translation)
        {
            Translation trans = new Translation(value, translation);
            Add(trans);
            return trans;
        }
    }
    public class Translation : AbstractObject
    {
        private string _translation = null;
        private string _reference_1 = "";
        private string _reference_2 = "";
        public string TranslatedText
        {
            get { return _translation; }
        }
        public string Reference1
        {
            get { return _reference_1; }
            set { _reference_1 = value; }
        }
        public string Reference2
        {
            get { return _reference_2; }
            set { _reference_2 = value; }
        }
        public Translation(string value, string translation)
        {
            // The source string becomes Name, the key that lookups match against.
            Name = value;
            _translation = translation;
        }

        protected override void Dispose(bool disposing)
        {
            _translation = null;
            base.Dispose(disposing);
        }
    }
}
