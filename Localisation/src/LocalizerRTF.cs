/*
 * Rich text editor localizer that hands each id's base default string to Translate.GetScreenText
 * and returns whatever that call gives back.
 */
using DevExpress.XtraRichEdit.Localization;

namespace Localisation
{
    /// <summary>
    /// see http://documentation.devexpress.com/#WindowsForms/DevExpressXtraRichEditLocalizationXtraRichEditLocalizer_GetLocalizedStringtopic
    /// </summary>
    public class LocalizerRTF : XtraRichEditLocalizer
    {
        public override string GetLocalizedString(XtraRichEditStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
