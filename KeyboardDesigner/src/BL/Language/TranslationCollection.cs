/*
 * Creates a Translation from a source value and its text, adds it and returns it. A KDException
 * from Add is rethrown wrapped, tagged with this class and method name.
 */
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL.Language
{
  internal class TranslationCollection : AbstractCollection<Translation>
  {
    public Translation AddTranslation(string value, string translation)
    {
      Translation translationObj = new Translation(value, translation);
      try
      {
        Add(translationObj);
      }
      catch (KDException ex)
      {
        throw new KDException(GetType().Name + "::AddTranslation", ex.Message, ex);
      }

      return translationObj;
    }
  }
}
