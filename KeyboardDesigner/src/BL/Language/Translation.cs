/*
 * Pairs a source value, passed to the Operation base constructor, with its translated text;
 * LanguageManager returns TranslatedText when a lookup finds an entry. Dispose drops the text
 * before base disposal.
 */
namespace KeyboardDesigner.BL.Language
{
  internal class Translation : Operation
  {
    private string _translation;

    #region Public Properties

    public string TranslatedText => _translation;

    #endregion

    #region c'tor

    public Translation(string value, string translation)
      : base(value)
    {
      _translation = translation;
    }

    #endregion

    #region Overriden methods

    protected override void Dispose(bool disposing)
    {
      _translation = null;

      base.Dispose(disposing);
    }

    #endregion
  }
}
