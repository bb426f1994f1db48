// Stand-in: DevExpress localizer base classes and string ids (only those the project calls).
// Each base GetLocalizedString returns a default English text made from the id's name.
using System;
using System.Text;

namespace DevExpress.Utils.Localization
{
    /// <summary>
    /// The text comes from the id's name, with a space before each capital that follows a lowercase
    /// letter and that capital lowercased. For example, ResetDefaultMenu gives "Reset default
    /// menu", and None stays "None". DevExpress localizers instead return the strings stored in
    /// their own tables.
    /// </summary>
    public abstract class XtraLocalizer<T> where T : struct
    {
        public virtual string GetLocalizedString(T id)
        {
            string name = id.ToString();
            var text = new StringBuilder();
            for (int i = 0; i < name.Length; i++)
            {
                if (i > 0 && char.IsUpper(name[i]) && !char.IsUpper(name[i - 1])) text.Append(' ');
                text.Append(i > 0 && char.IsUpper(name[i]) && !char.IsUpper(name[i - 1]) ? char.ToLowerInvariant(name[i]) : name[i]);
            }
            return text.ToString();
        }
    }
}

namespace DevExpress.XtraCharts.Localization
{
    public enum ChartStringId { None }
    public class ChartLocalizer : DevExpress.Utils.Localization.XtraLocalizer<ChartStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<ChartStringId> Active { get; set; } = new ChartLocalizer();
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum StringId { None }
    public class Localizer : DevExpress.Utils.Localization.XtraLocalizer<StringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<StringId> Active { get; set; } = new Localizer();
    }
}

namespace DevExpress.XtraGrid.Localization
{
    public enum GridStringId { None }
    public class GridLocalizer : DevExpress.Utils.Localization.XtraLocalizer<GridStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<GridStringId> Active { get; set; } = new GridLocalizer();
    }
}

namespace DevExpress.XtraLayout.Localization
{
    public enum LayoutStringId { None, SizeConstraints, ResetDefaultMenu, BestFit }
    public class LayoutLocalizer : DevExpress.Utils.Localization.XtraLocalizer<LayoutStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<LayoutStringId> Active { get; set; } = new LayoutLocalizer();
    }
}

namespace DevExpress.XtraPrinting.Localization
{
    public enum PreviewStringId { None }
    public class PreviewLocalizer : DevExpress.Utils.Localization.XtraLocalizer<PreviewStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<PreviewStringId> Active { get; set; } = new PreviewLocalizer();
    }
}

namespace DevExpress.XtraRichEdit.Localization
{
    public enum XtraRichEditStringId { None }
    public class XtraRichEditLocalizer : DevExpress.Utils.Localization.XtraLocalizer<XtraRichEditStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<XtraRichEditStringId> Active { get; set; } = new XtraRichEditLocalizer();
    }
}

namespace DevExpress.XtraReports.Localization
{
    public enum ReportStringId { None }
    public class ReportLocalizer : DevExpress.Utils.Localization.XtraLocalizer<ReportStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<ReportStringId> Active { get; set; } = new ReportLocalizer();
    }
}

namespace DevExpress.XtraTreeList.Localization
{
    public enum TreeListStringId { None }
    public class TreeListLocalizer : DevExpress.Utils.Localization.XtraLocalizer<TreeListStringId>
    {
        public static DevExpress.Utils.Localization.XtraLocalizer<TreeListStringId> Active { get; set; } = new TreeListLocalizer();
    }
}
