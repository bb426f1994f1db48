// Stand-in: DevExpress.XtraRichEdit.RichEditControl (only what the project calls), built on a WinForms RichTextBox.
// RTF is shown as RTF; HTML is shown as its text (tags removed, line breaks kept).
using System;
using System.ComponentModel;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraRichEdit
{
    public enum RichEditViewType { Simple, Draft, PrintLayout }
    public enum RichEditRulerVisibility { Auto, Visible, Hidden }

    public class RulerOptions { public RichEditRulerVisibility Visibility { get; set; } }
    public class FieldOptions { public bool UseCurrentCultureDateTimeFormat { get; set; } = true; }
    public class MailMergeOptions { public bool KeepLastParagraph { get; set; } = true; }
    public class ExportOptions { public DevExpress.XtraRichEdit.Export.PlainTextDocumentExporterOptions PlainText { get; } = new DevExpress.XtraRichEdit.Export.PlainTextDocumentExporterOptions(); }
    public class RichEditControlOptions
    {
        public RulerOptions HorizontalRuler { get; } = new RulerOptions();
        public RulerOptions VerticalRuler { get; } = new RulerOptions();
        public FieldOptions Fields { get; } = new FieldOptions();
        public MailMergeOptions MailMerge { get; } = new MailMergeOptions();
        public ExportOptions Export { get; } = new ExportOptions();
    }
    public class RichEditAppearance { public AppearanceObject Text { get; } = new AppearanceObject(); }

    public class RichEditControl : UserControl
    {
        private readonly RichTextBox box = new RichTextBox { Dock = DockStyle.Fill, BorderStyle = System.Windows.Forms.BorderStyle.None, DetectUrls = false };
        public RichEditControl()
        {
            Controls.Add(box);
            Document = new DevExpress.XtraRichEdit.API.Native.Document(box);
        }
        /// <summary>
        /// ActiveViewType, Options, Appearance, EnableToolTips, ShowCaretInReadOnly and LookAndFeel
        /// are only stored and nothing here reads them, so they change nothing on screen, unlike
        /// DevExpress, where they affect the view.
        /// </summary>
        public RichEditViewType ActiveViewType { get; set; }
        public RichEditControlOptions Options { get; } = new RichEditControlOptions();
        public RichEditAppearance Appearance { get; } = new RichEditAppearance();
        public bool EnableToolTips { get; set; }
        public bool ShowCaretInReadOnly { get; set; } = true;
        public object MenuManager { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public DevExpress.XtraRichEdit.API.Native.Document Document { get; }
        public bool ReadOnly { get { return box.ReadOnly; } set { box.ReadOnly = value; } }
        public string RtfText { get { return box.Rtf; } set { try { box.Rtf = value; } catch (ArgumentException) { box.Text = value; } } }
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get { return box.Text; } set { box.Text = value; } }
        public string HtmlText
        {
            // The getter builds HTML from the plain text only, so fonts, colors and other RTF
            // formatting are dropped, unlike DevExpress, whose HtmlText exports the document's
            // formatting.
            get { return "<html><body>" + System.Net.WebUtility.HtmlEncode(box.Text).Replace("\n", "<br/>") + "</body></html>"; }
            set
            {
                string s = value ?? "";
                s = Regex.Replace(s, @"<(head|style|script)[^>]*>.*?</\1>", "", RegexOptions.Singleline | RegexOptions.IgnoreCase);
                s = Regex.Replace(s, @"<br\s*/?>|</p>|</div>|</li>|</tr>|</h\d>", "\n", RegexOptions.IgnoreCase);
                s = Regex.Replace(s, "<[^>]+>", "");
                box.Text = System.Net.WebUtility.HtmlDecode(s).Trim('\r', '\n');
            }
        }
    }
}

namespace DevExpress.XtraRichEdit.API.Native
{
    public class CharacterProperties
    {
        private readonly RichTextBox box;
        internal CharacterProperties(RichTextBox box) { this.box = box; }
        public string FontName
        {
            get { return box.Font.Name; }
            set { try { box.Font = new System.Drawing.Font(value, box.Font.Size, box.Font.Style); } catch (ArgumentException) { } }
        }
    }
    public class Document
    {
        private readonly RichTextBox box;
        internal Document(RichTextBox box) { this.box = box; DefaultCharacterProperties = new CharacterProperties(box); }
        public CharacterProperties DefaultCharacterProperties { get; }
        public string Text { get { return box.Text; } set { box.Text = value; } }
        public string RtfText { get { return box.Rtf; } set { box.Rtf = value; } }
    }
}

namespace DevExpress.XtraRichEdit.Export
{
    public class PlainTextDocumentExporterOptions { public DevExpress.XtraRichEdit.Export.PlainText.ExportFinalParagraphMark ExportFinalParagraphMark { get; set; } }
}
namespace DevExpress.XtraRichEdit.Export.PlainText
{
    public enum ExportFinalParagraphMark { Always, Never, SelectedOnly }
}

namespace DevExpress.XtraReports.Configuration
{
    public class Settings
    {
        public static Settings Default { get; } = new Settings();
        public bool ShowUserFriendlyNamesInUserDesigner { get; set; }
    }
}
