/*
 * Routes each chart control string through Translate.GetScreenText and returns that result.
 */
using DevExpress.XtraCharts.Localization;

namespace Localisation
{
    public class LocalizerCharts : ChartLocalizer
    {
        public override string GetLocalizedString(ChartStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
