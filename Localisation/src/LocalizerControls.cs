/*
 * Passes each DevExpress editor control default string through Translate.GetScreenText before
 * returning it.
 */
using DevExpress.XtraEditors.Controls;

namespace Localisation
{
    public class LocalizerControls : Localizer
    {
        public override string GetLocalizedString(StringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
