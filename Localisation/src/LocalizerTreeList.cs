/*
 * Tree list localizer that passes each base default string through Translate.GetScreenText and
 * returns the result.
 */
using DevExpress.XtraTreeList.Localization;

namespace Localisation
{
    public class LocalizerTreeList : TreeListLocalizer
    {
        public override string GetLocalizedString(TreeListStringId id)
        {
            return Translate.GetScreenText(base.GetLocalizedString(id));
        }
    }
}
