// Stand-in: DevExpress.XtraWizard (wizard control and pages), built on WinForms panels and buttons.
// Back/Next/Finish/Cancel step through the pages, raising SelectedPageChanging (cancellable), SelectedPageChanged,
// Finish closes the form (OK) and CancelClick may keep it open (Cancel).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraWizard
{
    public enum Direction { Forward, Backward }
    public enum WizardStyle { Wizard97, WizardAero }

    public class WizardPageChangedEventArgs : EventArgs
    {
        public WizardPageChangedEventArgs(BaseWizardPage prevPage, BaseWizardPage page, Direction direction) { PrevPage = prevPage; Page = page; Direction = direction; }
        public BaseWizardPage PrevPage { get; }
        public BaseWizardPage Page { get; }
        public Direction Direction { get; }
    }
    public delegate void WizardPageChangedEventHandler(object sender, WizardPageChangedEventArgs e);
    public class WizardPageChangingEventArgs : WizardPageChangedEventArgs
    {
        public WizardPageChangingEventArgs(BaseWizardPage prevPage, BaseWizardPage page, Direction direction) : base(prevPage, page, direction) { }
        public bool Cancel { get; set; }
        public new BaseWizardPage Page { get { return page ?? base.Page; } set { page = value; } }
        private BaseWizardPage page;
    }
    public delegate void WizardPageChangingEventHandler(object sender, WizardPageChangingEventArgs e);

    /// <summary>A page of the wizard: its controls, title and the buttons it allows.</summary>
    public class BaseWizardPage : Panel
    {
        private bool allowNext = true, allowBack = true, allowCancel = true, allowFinish = true;
        public BaseWizardPage() { Visible = false; }
        public bool AllowNext { get { return allowNext; } set { allowNext = value; Changed(); } }
        public bool AllowBack { get { return allowBack; } set { allowBack = value; Changed(); } }
        public bool AllowCancel { get { return allowCancel; } set { allowCancel = value; Changed(); } }
        public bool AllowFinish { get { return allowFinish; } set { allowFinish = value; Changed(); } }
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get { return base.Text; } set { base.Text = value; Changed(); } }
        public WizardControl Owner { get { return Parent as WizardControl ?? Parent?.Parent as WizardControl; } }
        internal virtual string HeaderDescription { get { return ""; } }
        protected void Changed() { Owner?.UpdateChrome(); }
    }
    public class WizardPage : BaseWizardPage
    {
        private string description = "";
        public string DescriptionText { get { return description; } set { description = value ?? ""; Changed(); } }
        internal override string HeaderDescription { get { return description; } }
    }
    public class WelcomeWizardPage : BaseWizardPage
    {
        private string intro = "";
        public string IntroductionText { get { return intro; } set { intro = value ?? ""; Changed(); } }
        public string ProceedText { get; set; } = "";
        internal override string HeaderDescription { get { return intro; } }
    }
    public class CompletionWizardPage : BaseWizardPage
    {
        private string finish = "";
        public string FinishText { get { return finish; } set { finish = value ?? ""; Changed(); } }
        public string ProceedText { get; set; } = "";
        internal override string HeaderDescription { get { return finish; } }
    }

    public class WizardPageCollection : CollectionBase, IEnumerable<BaseWizardPage>
    {
        private readonly WizardControl owner;
        internal WizardPageCollection(WizardControl owner) { this.owner = owner; }
        public BaseWizardPage this[int index] { get { return (BaseWizardPage)List[index]; } }
        public int Add(BaseWizardPage page) { return List.Add(page); }
        public void AddRange(BaseWizardPage[] pages) { foreach (var p in pages) List.Add(p); }
        public void Insert(int index, BaseWizardPage page) { List.Insert(index, page); }
        public void Remove(BaseWizardPage page) { List.Remove(page); }
        public bool Contains(BaseWizardPage page) { return List.Contains(page); }
        public int IndexOf(BaseWizardPage page) { return List.IndexOf(page); }
        protected override void OnInsertComplete(int index, object value) { owner.PageAdded((BaseWizardPage)value); }
        protected override void OnRemoveComplete(int index, object value) { owner.PageRemoved((BaseWizardPage)value); }
        IEnumerator<BaseWizardPage> IEnumerable<BaseWizardPage>.GetEnumerator() { foreach (BaseWizardPage p in List) yield return p; }
    }

    /// <summary>Shows one page at a time under a title header, with Back, Next/Finish and Cancel below.</summary>
    public class WizardControl : Control, ISupportInitialize
    {
        private readonly Panel header = new Panel { Dock = DockStyle.Top, Height = 56, BackColor = SystemColors.Window };
        private readonly Label title = new Label { AutoSize = false, Font = new Font(Control.DefaultFont.FontFamily, 11f, FontStyle.Bold), Location = new Point(12, 6), Height = 22, Anchor = AnchorStyles.Left | AnchorStyles.Top | AnchorStyles.Right };
        private readonly Label description = new Label { AutoSize = false, Location = new Point(24, 28), Height = 26, Anchor = AnchorStyles.Left | AnchorStyles.Top | AnchorStyles.Right };
        private readonly Panel buttons = new Panel { Dock = DockStyle.Bottom, Height = 44 };
        private readonly Panel content = new Panel { Dock = DockStyle.Fill };
        private readonly Button back = new Button { Text = "< Back", Width = 80, Anchor = AnchorStyles.Right | AnchorStyles.Bottom };
        private readonly Button next = new Button { Text = "Next >", Width = 80, Anchor = AnchorStyles.Right | AnchorStyles.Bottom };
        private readonly Button cancel = new Button { Text = "Cancel", Width = 80, Anchor = AnchorStyles.Right | AnchorStyles.Bottom };
        private BaseWizardPage selected;
        /// <summary>
        /// The Back caption comes from previousText, which no property sets, so it is always "&lt;
        /// Back"; DevExpress offers a PreviousText property.
        /// </summary>
        private string nextText = "Next >", finishText = "Finish", previousText = "< Back", cancelText = "Cancel";
        private int initCount;

        public WizardControl()
        {
            header.Controls.Add(title); header.Controls.Add(description);
            buttons.Controls.AddRange(new Control[] { back, next, cancel });
            buttons.Resize += (s, e) => PlaceButtons();
            base.Controls.Add(content);
            base.Controls.Add(header);
            base.Controls.Add(buttons);
            Pages = new WizardPageCollection(this);
            back.Click += (s, e) => Back();
            next.Click += (s, e) => Next();
            cancel.Click += (s, e) => CancelWizard();
            Dock = DockStyle.Fill;
        }
        public WizardPageCollection Pages { get; }
        /// <summary>
        /// WizardStyle, Image, ImageWidth, TitleImage and AllowTransitionAnimation are only stored.
        /// The layout is always this header, page area and button row, and pages change without
        /// animation, whereas DevExpress draws the Aero style, the page images and animated
        /// transitions.
        /// </summary>
        public WizardStyle WizardStyle { get; set; }
        public Image Image { get; set; }
        public int ImageWidth { get; set; }
        public Image TitleImage { get; set; }
        public bool AllowTransitionAnimation { get; set; }
        public void BeginUpdate() { initCount++; SuspendLayout(); }
        public void EndUpdate() { ResumeLayout(); EndInit(); }
        /// <summary>Moves to the page after the selected one (SelectedPageChanging may cancel).</summary>
        public void SetNextPage() { int i = SelectedPageIndex; if (i >= 0 && i + 1 < Pages.Count) ChangePage(Pages[i + 1], Direction.Forward); }
        public bool UseCancelButton { get { return useCancel; } set { useCancel = value; UpdateChrome(); } }
        private bool useCancel = true;
        public bool UseAcceptButton { get; set; } = true;
        public string NextText { get { return nextText; } set { nextText = value ?? ""; UpdateChrome(); } }
        public string FinishText { get { return finishText; } set { finishText = value ?? ""; UpdateChrome(); } }
        public string CancelText { get { return cancelText; } set { cancelText = value ?? ""; UpdateChrome(); } }
        /// <summary>
        /// Nothing reads this look and feel, so skins do not change the wizard here; in DevExpress
        /// it sets the skin of the control.
        /// </summary>
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public event WizardPageChangingEventHandler SelectedPageChanging;
        public event WizardPageChangedEventHandler SelectedPageChanged;
        public event CancelEventHandler CancelClick;

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (selected == null && Pages.Count > 0) ShowPage(Pages[0]); UpdateChrome(); }

        public BaseWizardPage SelectedPage
        {
            get { return selected; }
            set
            {
                if (value == null || value == selected || !Pages.Contains(value)) return;
                var dir = selected == null || Pages.IndexOf(value) > Pages.IndexOf(selected) ? Direction.Forward : Direction.Backward;
                ChangePage(value, dir);
            }
        }
        public int SelectedPageIndex { get { return selected == null ? -1 : Pages.IndexOf(selected); } set { if (value >= 0 && value < Pages.Count) SelectedPage = Pages[value]; } }

        /// <summary>Raises SelectedPageChanging (which may cancel or redirect), then shows the page and raises SelectedPageChanged.</summary>
        private bool ChangePage(BaseWizardPage page, Direction dir)
        {
            var prev = selected;
            var changing = new WizardPageChangingEventArgs(prev, page, dir);
            SelectedPageChanging?.Invoke(this, changing);
            if (changing.Cancel || changing.Page == null) return false;
            ShowPage(changing.Page);
            SelectedPageChanged?.Invoke(this, new WizardPageChangedEventArgs(prev, changing.Page, dir));
            return true;
        }
        private void ShowPage(BaseWizardPage page)
        {
            if (selected != null) selected.Visible = false;
            selected = page;
            page.Dock = DockStyle.Fill;
            page.Visible = true;
            page.BringToFront();
            UpdateChrome();
        }
        private bool IsLast { get { return selected != null && (selected is CompletionWizardPage || Pages.IndexOf(selected) == Pages.Count - 1); } }
        /// <summary>Next or Finish, refused while the page allows neither (Mono clicks a disabled button on Space).</summary>
        private void Next()
        {
            if (selected == null || !(IsLast ? selected.AllowFinish : selected.AllowNext)) return;
            // Finish raises no FinishClick event before closing here; DevExpress raises a
            // cancellable FinishClick that can keep the form open.
            if (IsLast)
            {
                CloseForm(DialogResult.OK);
                return;
            }
            int i = Pages.IndexOf(selected);
            if (i + 1 < Pages.Count) ChangePage(Pages[i + 1], Direction.Forward);
        }
        private void Back()
        {
            if (selected == null) return;
            int i = Pages.IndexOf(selected);
            if (i > 0) ChangePage(Pages[i - 1], Direction.Backward);
        }
        private void CancelWizard()
        {
            var e = new CancelEventArgs();
            CancelClick?.Invoke(this, e);
            if (!e.Cancel) CloseForm(DialogResult.Cancel);
        }
        private void CloseForm(DialogResult result)
        {
            var form = FindForm();
            if (form == null) return;
            if (form.Modal) form.DialogResult = result; else form.Close();
        }
        internal void PageAdded(BaseWizardPage page)
        {
            page.Visible = false;
            if (page.Parent != content) content.Controls.Add(page);
            if (selected == null && initCount == 0) ShowPage(page);
        }
        internal void PageRemoved(BaseWizardPage page)
        {
            if (page.Parent == content) content.Controls.Remove(page);
            if (selected == page) { selected = null; if (Pages.Count > 0) ShowPage(Pages[0]); }
            UpdateChrome();
        }
        /// <summary>Pages added by the designer through Controls.Add go to the page area.</summary>
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is BaseWizardPage p) { base.Controls.Remove(p); p.Visible = p == selected; content.Controls.Add(p); }
        }
        internal void UpdateChrome()
        {
            if (selected == null) { title.Text = ""; description.Text = ""; return; }
            title.Text = selected.Text;
            description.Text = selected.HeaderDescription;
            title.Width = header.Width - 24; description.Width = header.Width - 36;
            int index = Pages.IndexOf(selected);
            back.Text = previousText;
            back.Enabled = selected.AllowBack && index > 0;
            next.Text = IsLast ? finishText : nextText;
            next.Enabled = IsLast ? selected.AllowFinish : selected.AllowNext;
            cancel.Text = cancelText;
            cancel.Enabled = selected.AllowCancel;
            cancel.Visible = useCancel;
            var form = FindForm();
            if (form != null && UseAcceptButton) form.AcceptButton = next;
            PlaceButtons();
        }
        private void PlaceButtons()
        {
            int y = (buttons.Height - next.Height) / 2, x = buttons.Width - 12 - cancel.Width;
            cancel.Location = new Point(x, y);
            if (cancel.Visible) x -= next.Width + 12; else x = buttons.Width - 12 - next.Width;
            next.Location = new Point(x, y);
            back.Location = new Point(x - back.Width - 4, y);
        }
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); UpdateChrome(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); UpdateChrome(); }
    }
}
