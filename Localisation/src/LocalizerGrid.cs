/*
 * Grid localizer that takes the library's default text for each id and returns what
 * Translate.GetScreenText gives for it.
 */
using DevExpress.XtraGrid.Localization;

namespace Localisation
{
    /// <summary>
    /// see http://documentation.devexpress.com/#WindowsForms/DevExpressXtraGridLocalizationGridLocalizer_GetLocalizedStringtopic
    /// </summary>
    public class LocalizerGrid : GridLocalizer
    {
        public override string GetLocalizedString(GridStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
