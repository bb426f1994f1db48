/*
 * Layout localizer that returns Translate.GetScreenText results for each layout string id.
 */
using DevExpress.XtraLayout.Localization;

namespace Localisation
{
    /// <summary>
    /// see http://documentation.devexpress.com/#WindowsForms/DevExpressXtraLayoutLocalizationLayoutLocalizer_GetLocalizedStringtopic
    /// </summary>
    public class LocalizerLayout : LayoutLocalizer
    {
        public override string GetLocalizedString(LayoutStringId id)
        {
            // Three ids use fixed English texts as the lookup key instead of the base string.
            // Every other id passes its base default text through the same call, so both paths
            // return whatever Translate.GetScreenText gives.
            switch (id)
            {
             case LayoutStringId.SizeConstraints:
                    return Translate.GetScreenText("Size Constraints");
                case LayoutStringId.ResetDefaultMenu:
                    return Translate.GetScreenText("Reset to default");
                case LayoutStringId.BestFit:
                    return Translate.GetScreenText("Best fit");
                default:
                    return Translate.GetScreenText(base.GetLocalizedString(id));
            }
        }
    }
}
