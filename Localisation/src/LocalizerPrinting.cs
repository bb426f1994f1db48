/*
 * Print preview localizer whose strings are the base default texts passed through
 * Translate.GetScreenText.
 */
using DevExpress.XtraPrinting.Localization;

namespace Localisation
{
    public class LocalizerPrinting : PreviewLocalizer
    {
        public override string GetLocalizedString(PreviewStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
