/*
 * Report localizer that returns Translate.GetScreenText applied to the base default string for
 * each id.
 */
using DevExpress.XtraReports.Localization;

namespace Localisation
{
    public class LocalizerReports : ReportLocalizer
    {
        public override string GetLocalizedString(ReportStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
