// Stand-in: DevExpress.XtraEditors controls, built on WinForms controls (only the members the project calls).
// Editors hold EditValue, raise EditValueChanging/EditValueChanged (cancellable), ButtonClick and CustomDisplayText.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    public enum HighlightStyle { Default, Standard, Skinned }
    public enum HotTrackSelectMode { SelectItemOnHotTrack, SelectItemOnHotTrackEx, SelectItemOnClick }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum ExportMode { Default, Value, DisplayText }
    public enum ButtonStyle { Default, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }

    /// <summary>A shared source of appearance for editors (plain state in the stand-in).</summary>
    public interface IStyleController { }
    /// <summary>
    /// Keeps Appearance and LookAndFeel as plain state that nothing in this stub reads back,
    /// whereas a real DevExpress StyleController pushes its appearance and look-and-feel onto the
    /// controls that name it as their StyleController.
    /// </summary>
    public class StyleController : Component, IStyleController
    {
        public StyleController() { }
        public StyleController(IContainer container) { container?.Add(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
    }

    /// <summary>
    /// Appearance and LookAndFeel are never applied to the form in this stub, so it looks like a
    /// plain WinForms Form; the real XtraForm paints itself with its skin and appearance.
    /// </summary>
    public class XtraForm : Form
    {
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class LabelControl : Label
    {
        public IStyleController StyleController { get; set; }
        public object MenuManager { get; set; }
        public LabelControl() { Appearance.Changed += (s, e) => { Appearance.ApplyTo(this); ApplyTextOptions(); }; base.AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Never applied in this stub, so a disabled label keeps its normal appearance; the real
        /// LabelControl switches to this appearance while it is disabled.
        /// </summary>
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        /// <summary>
        /// Held but never read, so no skin reaches the label; real DevExpress controls paint
        /// through their look-and-feel skin.
        /// </summary>
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        private LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        /// <summary>None keeps the size given; Vertical wraps the text to the width and grows in height.</summary>
        public LabelAutoSizeMode AutoSizeMode
        {
            get { return autoSizeMode; }
            set { autoSizeMode = value; base.AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; if (value == LabelAutoSizeMode.Vertical) FitHeight(); }
        }
        /// <summary>
        /// Stored only, so tags in Text are shown literally as characters; the real LabelControl
        /// renders its HTML-like formatting tags when this is true.
        /// </summary>
        public bool AllowHtmlString { get; set; }
        /// <summary>
        /// Stored only: no border is drawn for any value, while the real LabelControl draws the
        /// chosen border style.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// Stored only; hints go through the plain WinForms ToolTip below, whereas the real control
        /// routes them through this controller.
        /// </summary>
        public ToolTipController ToolTipController { get; set; }
        private readonly ToolTip toolTip = new ToolTip();
        public string ToolTip { get { return toolTip.GetToolTip(this); } set { toolTip.SetToolTip(this, value); } }
        private void ApplyTextOptions()
        {
            int h = Appearance.TextOptions.HAlignment == HorzAlignment.Center ? 1 : Appearance.TextOptions.HAlignment == HorzAlignment.Far ? 2 : 0;
            int v = Appearance.TextOptions.VAlignment == VertAlignment.Center ? 1 : Appearance.TextOptions.VAlignment == VertAlignment.Bottom ? 2 : 0;
            TextAlign = (ContentAlignment)(1 << (v * 4 + h));
            if (autoSizeMode == LabelAutoSizeMode.Vertical) FitHeight();
        }
        private void FitHeight()
        {
            if (Width <= 0) return;
            Size s = TextRenderer.MeasureText(Text ?? "", Font, new Size(Width, int.MaxValue), TextFormatFlags.WordBreak);
            Height = Math.Max(s.Height, Font.Height);
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (autoSizeMode == LabelAutoSizeMode.Vertical) FitHeight(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (autoSizeMode == LabelAutoSizeMode.Vertical && !fitting) { fitting = true; FitHeight(); fitting = false; } }
        private bool fitting;
    }

    public class SimpleButton : Button
    {
        public IStyleController StyleController { get; set; }
        public object MenuManager { get; set; }
        public SimpleButton() { Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        private ImageLocation imageLocation;
        /// <summary>
        /// Only MiddleCenter, TopCenter and MiddleRight get their own layout here; every other
        /// value, BottomCenter and TopLeft included, falls to the default branch and puts the image
        /// to the left of the text, while the real SimpleButton places the image at each named
        /// location.
        /// </summary>
        public ImageLocation ImageLocation
        {
            get { return imageLocation; }
            set
            {
                imageLocation = value;
                switch (value)
                {
                    case ImageLocation.MiddleCenter: ImageAlign = ContentAlignment.MiddleCenter; TextImageRelation = TextImageRelation.Overlay; break;
                    case ImageLocation.TopCenter: ImageAlign = ContentAlignment.TopCenter; TextImageRelation = TextImageRelation.ImageAboveText; break;
                    case ImageLocation.MiddleRight: ImageAlign = ContentAlignment.MiddleRight; TextImageRelation = TextImageRelation.TextBeforeImage; break;
                    default: ImageAlign = ContentAlignment.MiddleLeft; TextImageRelation = TextImageRelation.ImageBeforeText; break;
                }
            }
        }
        public BorderStyles ButtonStyle { get; set; }
        public bool AllowFocus { get { return GetStyle(ControlStyles.Selectable); } set { SetStyle(ControlStyles.Selectable, value); } }
        public ToolTipController ToolTipController { get; set; }
        private readonly ToolTip toolTip = new ToolTip();
        public string ToolTip { get { return toolTip.GetToolTip(this); } set { toolTip.SetToolTip(this, value); } }
        /// <summary>
        /// Only a plain WinForms tooltip carrying the SuperToolTip's ToString text is shown here;
        /// the real control shows a multi-part super tooltip window.
        /// </summary>
        public SuperToolTip SuperTip { get { return superTip; } set { superTip = value; if (value != null) ToolTip = value.ToString(); } }
        private SuperToolTip superTip;
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public PanelControl() { Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        private BorderStyles borderStyle;
        public new BorderStyles BorderStyle
        {
            get { return borderStyle; }
            // Every style other than NoBorder becomes a single-line WinForms border here, while
            // the real PanelControl draws each BorderStyles value in its own way.
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
    }

    /// <summary>A panel with a caption bar drawn at its top.</summary>
    public class GroupControl : PanelControl
    {
        public GroupControl() { base.BorderStyle = BorderStyles.Simple; SetStyle(ControlStyles.ResizeRedraw, true); Padding = new Padding(2, CaptionHeight, 2, 2); }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public bool ShowCaption { get { return showCaption; } set { showCaption = value; Padding = new Padding(2, value ? CaptionHeight : 2, 2, 2); Invalidate(); } }
        private bool showCaption = true;
        private int CaptionHeight { get { return Font.Height + 6; } }
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get { return base.Text; } set { base.Text = value; Invalidate(); } }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!showCaption) return;
            var r = new Rectangle(0, 0, Width, CaptionHeight);
            using (var b = new SolidBrush(AppearanceCaption.BackColor.IsEmpty ? SystemColors.ControlDark : AppearanceCaption.BackColor)) e.Graphics.FillRectangle(b, r);
            TextRenderer.DrawText(e.Graphics, Text, AppearanceCaption.HasFont ? AppearanceCaption.Font : Font, new Rectangle(4, 0, Width - 8, CaptionHeight),
                AppearanceCaption.ForeColor.IsEmpty ? SystemColors.ControlLightLight : AppearanceCaption.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
        }
    }

    /// <summary>
    /// Base of the stand-in editors: a control hosting one WinForms control, with EditValue and the events
    /// of its repository item (Properties). Editor events are the item's events, raised with the editor as sender.
    /// </summary>
    [DefaultEvent("EditValueChanged")]
    public class BaseEdit : Control
    {
        public IStyleController StyleController { get; set; }
        public object MenuManager { get; set; }
        private RepositoryItem properties;
        protected object fEditValue;
        protected object fOldEditValue;
        private bool updating, userChanging;
        private ToolTip toolTip;

        public BaseEdit()
        {
            // An editor registered under its EditorTypeName gets the registered repository item type.
            var info = DevExpress.XtraEditors.Registrator.EditorRegistrationInfo.Default.Editors[EditorTypeName];
            properties = info?.PropertiesType != null && typeof(RepositoryItem).IsAssignableFrom(info.PropertiesType) && !info.PropertiesType.IsAbstract
                ? (RepositoryItem)Activator.CreateInstance(info.PropertiesType) : CreateRepositoryItem();
            properties.OwnerEdit = this;
            properties.PropertiesChanged += (s, e) => OnPropertiesChanged();
            Properties.Appearance.Changed += (s, e) => ApplyAppearance();
            SetStyle(ControlStyles.Selectable, true);
            Size = DefaultEditSize;
            // A null member is shown as DBNull; Mono's binding hands DBNull back to a reference-type member unparsed (and refuses validation), .NET's gives it null.
            DataBindings.CollectionChanged += (s, e) => { var b = e.Element as Binding; if (e.Action == CollectionChangeAction.Add && b != null) b.Parse += (o, a) => { if (a.Value == DBNull.Value && !a.DesiredType.IsValueType) a.Value = null; }; };
        }
        protected virtual Size DefaultEditSize { get { return new Size(100, 20); } }
        protected virtual RepositoryItem CreateRepositoryItem() { return new RepositoryItem(); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties { get { return properties; } }
        public UserLookAndFeel LookAndFeel { get { return properties.LookAndFeel; } }
        public virtual string EditorTypeName { get { return GetType().Name; } }
        public BorderStyles BorderStyle { get { return properties.BorderStyle; } set { properties.BorderStyle = value; } }
        public bool ReadOnly { get { return properties.ReadOnly; } set { properties.ReadOnly = value; } }
        /// <summary>
        /// Shown through a WinForms ErrorProvider icon placed beside the editor; the real editor
        /// draws its error icon inside its own bounds.
        /// </summary>
        public string ErrorText { get { return errorText; } set { errorText = value ?? ""; ErrorIcon(); } }
        private string errorText = "";
        public bool IsModified { get; set; }
        public InplaceType InplaceType { get; set; }
        public ToolTipController ToolTipController { get; set; }
        public SuperToolTip SuperTip { get { return superTip; } set { superTip = value; ToolTip = value?.ToString(); } }
        private SuperToolTip superTip;
        public string ToolTip { get { return toolTipText; } set { toolTipText = value; var t = toolTip ?? (toolTip = new ToolTip()); t.SetToolTip(this, value); if (Inner != null) t.SetToolTip(Inner, value); } }
        private string toolTipText;
        public virtual bool IsNeededKey(KeyEventArgs e) { return properties.IsNeededKeyInternal(e.KeyData); }
        public virtual void SelectAll() { }
        public virtual void Reset() { EditValue = null; }
        public void AssignProperties(RepositoryItem item) { properties.Assign(item); OnPropertiesChanged(); }
        private void ErrorIcon() { if (errorProvider == null && errorText.Length == 0) return; (errorProvider ?? (errorProvider = new ErrorProvider())).SetError(this, errorText); }
        private ErrorProvider errorProvider;

        /// <summary>The value held; setting it raises EditValueChanging (which may cancel) and EditValueChanged.</summary>
        [Bindable(true)]
        public virtual object EditValue
        {
            get { return fEditValue; }
            set { SetEditValue(value, userChanging); }
        }
        public virtual string DisplayText { get { return properties.DisplayTextFor(this, fEditValue); } }
        internal bool SetEditValue(object value, bool fromUser)
        {
            if (value is DBNull && fEditValue is DBNull) return true;
            if (Equals(value, fEditValue)) { if (!fromUser) UpdateDisplay(); return true; }
            var changing = new ChangingEventArgs(fEditValue, value);
            properties.RaiseEditValueChanging(this, changing);
            if (changing.Cancel) { UpdateDisplay(); return false; }
            fOldEditValue = fEditValue;
            fEditValue = changing.NewValue;
            // A change made in code counts while the editor has focus, as an open in-place editor has.
            if (fromUser || ContainsFocus || InplaceType == InplaceType.Grid) IsModified = true;
            if (!fromUser || !Equals(changing.NewValue, value)) UpdateDisplay();
            OnEditValueChanged();
            return true;
        }
        protected virtual void OnEditValueChanged()
        {
            properties.RaiseEditValueChanged(this, EventArgs.Empty);
            base.OnTextChanged(EventArgs.Empty);
        }

        public event EventHandler EditValueChanged { add { properties.EditValueChanged += value; } remove { properties.EditValueChanged -= value; } }
        public event ChangingEventHandler EditValueChanging { add { properties.EditValueChanging += value; } remove { properties.EditValueChanging -= value; } }
        public event CustomDisplayTextEventHandler CustomDisplayText { add { properties.CustomDisplayText += value; UpdateDisplay(); } remove { properties.CustomDisplayText -= value; } }
        public event EventHandler Modified;

        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get { return DisplayText; } set { EditValue = value; } }

        /// <summary>The hosted WinForms control, docked to fill (null for editors that draw themselves).</summary>
        protected Control Inner { get; private set; }
        protected void SetInner(Control inner)
        {
            Inner = inner;
            inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            inner.KeyDown += (s, e) => { OnKeyDown(e); if (!e.Handled) properties.RaiseKeyDown(this, e); };
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => { OnKeyPress(e); if (!e.Handled) properties.RaiseKeyPress(this, e); };
            inner.Click += (s, e) => { OnClick(e); properties.RaiseClick(this, e); };
            inner.DoubleClick += (s, e) => { OnDoubleClick(e); properties.RaiseDoubleClick(this, e); };
            inner.MouseDown += (s, e) => OnMouseDown(e);
            inner.MouseUp += (s, e) => OnMouseUp(e);
            inner.MouseMove += (s, e) => OnMouseMove(e);
            inner.MouseEnter += (s, e) => OnMouseEnter(e);
            inner.MouseLeave += (s, e) => OnMouseLeave(e);
            inner.PreviewKeyDown += (s, e) => OnPreviewKeyDown(e);
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => OnLostFocus(e);
            ApplyAppearance();
            UpdateDisplay();
        }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); properties.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); properties.RaiseLeave(this, e); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (Inner != null && !Inner.Focused && Inner.CanFocus) Inner.Focus(); }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); OnPropertiesChanged(); }

        /// <summary>Shows the held value in the hosted control without raising the editor's events.</summary>
        protected void UpdateDisplay()
        {
            if (updating) return;
            updating = true;
            try { ShowValue(EditValue); }
            finally { updating = false; }
        }
        protected virtual void ShowValue(object value) { if (Inner != null) Inner.Text = properties.DisplayTextFor(this, value); }
        /// <summary>Called by the hosted control when the user changes it.</summary>
        protected void UserChanged(object value)
        {
            if (updating) return;
            updating = true;
            // The value goes through the (overridable) EditValue setter, as any value set on the editor.
            try { userChanging = true; EditValue = value; }
            finally { updating = false; userChanging = false; }
            Modified?.Invoke(this, EventArgs.Empty);
        }
        protected bool Updating { get { return updating; } }
        protected virtual void OnPropertiesChanged() { if (Inner != null) Inner.Enabled = Enabled && properties.Enabled; }
        private void ApplyAppearance() { if (Inner != null) properties.Appearance.ApplyTo(Inner); }
    }

    public class TextEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTextEdit(); }
        public new RepositoryItemTextEdit Properties { get { return (RepositoryItemTextEdit)base.Properties; } }
        public TextEdit() { SetInner(CreateInnerControl()); }
        protected virtual Control CreateInnerControl()
        {
            var box = new TextBox();
            box.TextChanged += (s, e) => { if (!Updating && TextAccepted(box.Text)) UserChanged(box.Text); };
            box.KeyPress += (s, e) => { if (!char.IsControl(e.KeyChar) && !Properties.Mask.AcceptsPartial(box.Text.Remove(box.SelectionStart, box.SelectionLength).Insert(box.SelectionStart, e.KeyChar.ToString()))) e.Handled = true; };
            box.Validating += (s, e) => { if (MaskManager == null && !Properties.Mask.Accepts(box.Text)) e.Cancel = true; };
            return box;
        }
        private bool TextAccepted(string text) { return maskManager == null && Properties.Mask.AcceptsPartial(text); }
        private DevExpress.Data.Mask.MaskManager maskManager;
        /// <summary>The mask manager of date-time masks; text is then read when editing ends (Enter or leaving).</summary>
        protected virtual DevExpress.Data.Mask.MaskManager CreateMaskManager(DevExpress.XtraEditors.Mask.MaskProperties mask)
        {
            if (mask.MaskType != DevExpress.XtraEditors.Mask.MaskType.DateTime && mask.MaskType != DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret) return null;
            return new DevExpress.Data.Mask.DateTimeMaskManagerCore(mask.EditMask, false, mask.Culture ?? System.Globalization.CultureInfo.CurrentCulture, true);
        }
        private DevExpress.Data.Mask.MaskManager MaskManager { get { return maskManager ?? (maskManager = CreateMaskManager(Properties.Mask)); } }
        protected override void ShowValue(object value)
        {
            var m = value == null || value == DBNull.Value || (Properties.HasCustomDisplayText) ? null : MaskManager;
            if (m != null && MaskBox != null && (value is DateTime || value is TimeSpan)) { m.SetInitialEditValue(value); MaskBox.Text = m.DisplayText; }
            else base.ShowValue(value);
        }
        private void CommitMaskedText()
        {
            var m = MaskManager;
            if (m == null || MaskBox == null || Updating || Properties.ReadOnly) return;
            m.SetInitialEditValue(EditValue);
            m.SetInitialEditText(MaskBox.Text);
            var v = m.GetCurrentEditValue();
            if (v != null) UserChanged(v);
            UpdateDisplay();
        }
        protected override void OnLeave(EventArgs e) { CommitMaskedText(); base.OnLeave(e); }
        protected override void OnKeyDown(KeyEventArgs e) { if (e.KeyCode == Keys.Enter) CommitMaskedText(); base.OnKeyDown(e); }
        public TextBox MaskBox { get { return Inner as TextBox; } }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var box = MaskBox;
            if (box == null) return;
            box.ReadOnly = Properties.ReadOnly;
            box.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : 32767;
            box.PasswordChar = Properties.PasswordChar;
            box.UseSystemPasswordChar = Properties.UseSystemPasswordChar;
            box.CharacterCasing = Properties.CharacterCasing;
            box.BorderStyle = Properties.BorderStyle == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.Fixed3D;
        }
        public override void SelectAll() { MaskBox?.SelectAll(); }
        public int SelectionStart { get { return MaskBox?.SelectionStart ?? 0; } set { if (MaskBox != null) MaskBox.SelectionStart = value; } }
        public int SelectionLength { get { return MaskBox?.SelectionLength ?? 0; } set { if (MaskBox != null) MaskBox.SelectionLength = value; } }
        public string SelectedText { get { return MaskBox?.SelectedText ?? ""; } set { if (MaskBox != null) MaskBox.SelectedText = value; } }
        public void Select(int start, int length) { MaskBox?.Select(start, length); }
        public void Copy() { MaskBox?.Copy(); }
        public void Cut() { MaskBox?.Cut(); }
        public void Paste() { MaskBox?.Paste(); }
        public void Undo() { MaskBox?.Undo(); }
        public bool CanUndo { get { return MaskBox?.CanUndo ?? false; } }
        public void ScrollToCaret() { MaskBox?.ScrollToCaret(); }
    }

    public class MemoEdit : TextEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemMemoEdit(); }
        public new RepositoryItemMemoEdit Properties { get { return (RepositoryItemMemoEdit)base.Properties; } }
        protected override Size DefaultEditSize { get { return new Size(100, 96); } }
        protected override Control CreateInnerControl() { var box = (TextBox)base.CreateInnerControl(); box.Multiline = true; box.AcceptsReturn = true; box.ScrollBars = ScrollBars.Vertical; return box; }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (MaskBox == null) return;
            MaskBox.WordWrap = Properties.WordWrap;
            MaskBox.ScrollBars = Properties.ScrollBars;
            MaskBox.AcceptsReturn = Properties.AcceptsReturn;
            MaskBox.AcceptsTab = Properties.AcceptsTab;
        }
        public string[] Lines { get { return MaskBox?.Lines ?? new string[0]; } set { EditValue = string.Join(Environment.NewLine, value); } }
    }

    /// <summary>A text box with the item's buttons on its side; a button click raises ButtonClick and ButtonPressed.</summary>
    public class ButtonEdit : TextEdit
    {
        private readonly FlowLayoutPanel buttonPanel = new FlowLayoutPanel { Dock = DockStyle.Right, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Margin = new Padding(0), Padding = new Padding(0) };
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemButtonEdit(); }
        public new RepositoryItemButtonEdit Properties { get { return (RepositoryItemButtonEdit)base.Properties; } }
        public ButtonEdit()
        {
            Controls.Add(buttonPanel);
            Properties.Buttons.Changed += (s, e) => RebuildButtons();
            RebuildButtons();
        }
        public event ButtonPressedEventHandler ButtonClick { add { Properties.ButtonClick += value; } remove { Properties.ButtonClick -= value; } }
        public event ButtonPressedEventHandler ButtonPressed { add { Properties.ButtonPressed += value; } remove { Properties.ButtonPressed -= value; } }
        public void PerformClick(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            Properties.RaiseButtonPressed(this, e);
            Properties.RaiseButtonClick(this, e);
        }
        protected virtual void OnButtonClick(EditorButton button) { PerformClick(button); }
        private void RebuildButtons()
        {
            if (buttonPanel == null) return;
            buttonPanel.Controls.Clear();
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!ShowsButton(b)) continue;
                var eb = b;
                var btn = new EditButton { Caption = b.DisplayText, Image = b.Image, Enabled = b.Enabled, Margin = new Padding(0), Padding = new Padding(0), TabStop = false, Tag = b };
                btn.Width = b.Width > 0 ? b.Width : Math.Max(20, TextRenderer.MeasureText(btn.Caption ?? "", btn.Font).Width + 10);
                btn.Height = Math.Max(18, Height - 2);
                btn.Click += (s, e) => OnButtonClick(eb);
                if (!string.IsNullOrEmpty(b.ToolTip)) new ToolTip().SetToolTip(btn, b.ToolTip);
                buttonPanel.Controls.Add(btn);
            }
        }
        protected virtual bool ShowsButton(EditorButton b) { return b.Visible; }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (buttonPanel != null) foreach (Control c in buttonPanel.Controls) c.Height = Math.Max(18, Height - 2); }
        /// <summary>A button drawing its caption itself, so the caption shows even at a text box's height.</summary>
        private sealed class EditButton : Button
        {
            public string Caption { get; set; }
            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                if (Image == null && !string.IsNullOrEmpty(Caption))
                    TextRenderer.DrawText(e.Graphics, Caption, Font, ClientRectangle, Enabled ? ForeColor : SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPadding);
            }
        }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (MaskBox != null && Properties.TextEditStyle != TextEditStyles.Standard) MaskBox.ReadOnly = true;
            RebuildButtons();
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            foreach (EditorButton b in Properties.Buttons)
                if (b.Visible && b.Enabled && b.Shortcut != null && b.Shortcut.Key != Keys.None && b.Shortcut.Key == e.KeyData) { OnButtonClick(b); e.Handled = true; return; }
        }
    }

    public class PopupBaseEdit : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPopupBase(); }
        public new RepositoryItemPopupBase Properties { get { return (RepositoryItemPopupBase)base.Properties; } }
        public bool IsPopupOpen { get; protected set; }
        /// <summary>
        /// Does nothing in this base class, so IsPopupOpen stays false unless a subclass sets it;
        /// the real PopupBaseEdit opens its popup window here.
        /// </summary>
        public virtual void ShowPopup() { }
        public virtual void ClosePopup() { }
        public event EventHandler Popup { add { Properties.Popup += value; } remove { Properties.Popup -= value; } }
        public event CancelEventHandler QueryPopUp { add { Properties.QueryPopUp += value; } remove { Properties.QueryPopUp -= value; } }
    }

    /// <summary>Base of the combo editors: a WinForms ComboBox filled from the item's list.</summary>
    public abstract class ComboEditBase : PopupBaseEdit
    {
        protected ComboBox Combo { get { return Inner as ComboBox; } }
        protected override Control CreateInnerControl()
        {
            var combo = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, FormattingEnabled = false };
            combo.SelectedIndexChanged += (s, e) => { if (!Updating) { UserChanged(ValueOfIndex(combo.SelectedIndex)); OnSelectedIndexChanged(); } };
            combo.TextUpdate += (s, e) => { if (!Updating && combo.DropDownStyle == ComboBoxStyle.DropDown && combo.SelectedIndex < 0) UserChanged(combo.Text); };
            combo.DropDown += (s, e) =>
            {
                // QueryPopUp may refuse the list (or change the data source before it shows).
                if (!Properties.RaiseQueryPopUp(this)) { combo.BeginInvoke((Action)(() => combo.DroppedDown = false)); return; }
                IsPopupOpen = true;
                Properties.RaisePopup(this);
            };
            combo.DropDownClosed += (s, e) => { IsPopupOpen = false; };
            return combo;
        }
        /// <summary>The combo box draws its own drop-down arrow: the item's other buttons stand beside it.</summary>
        protected override bool ShowsButton(EditorButton b) { return base.ShowsButton(b) && b.Kind != ButtonPredefines.Combo; }
        protected abstract IList ItemsList { get; }
        protected virtual object ValueOfIndex(int index) { return index >= 0 && index < ItemsList.Count ? ItemsList[index] : null; }
        protected virtual int IndexOfValue(object value) { for (int i = 0; i < ItemsList.Count; i++) if (Equals(ValueOfIndex(i), value)) return i; return -1; }
        protected virtual string ItemText(int index) { return Convert.ToString(ItemsList[index]); }
        protected virtual void OnSelectedIndexChanged() { }
        /// <summary>A value set by code moves the selection as well: SelectedIndexChanged is raised for it as for the user's choice.</summary>
        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            if (!Updating && IndexOfValue(fOldEditValue) != IndexOfValue(EditValue)) OnSelectedIndexChanged();
        }
        /// <summary>Refills the combo from the item's list.</summary>
        protected void Refill()
        {
            var combo = Combo;
            if (combo == null) return;
            var texts = new List<string>();
            for (int i = 0; i < ItemsList.Count; i++) texts.Add(ItemText(i));
            combo.BeginUpdate();
            combo.Items.Clear();
            combo.Items.AddRange(texts.ToArray());
            combo.EndUpdate();
            UpdateDisplay();
        }
        protected override void ShowValue(object value)
        {
            var combo = Combo;
            if (combo == null) return;
            int index = IndexOfValue(value);
            if (index >= 0 && index < combo.Items.Count) combo.SelectedIndex = index;
            else { combo.SelectedIndex = -1; if (combo.DropDownStyle == ComboBoxStyle.DropDown) combo.Text = Properties.DisplayTextFor(this, value); }
        }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Combo != null) Combo.DropDownStyle = Properties.TextEditStyle == TextEditStyles.Standard && AllowsFreeText ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
            if (Combo != null) Combo.Enabled = Enabled && !Properties.ReadOnly;
        }
        protected virtual bool AllowsFreeText { get { return true; } }
        public override void ShowPopup() { if (Combo != null) Combo.DroppedDown = true; }
        public override void ClosePopup() { if (Combo != null) Combo.DroppedDown = false; }
        public int SelectedIndex
        {
            get { return IndexOfValue(EditValue); }
            set { EditValue = ValueOfIndex(value); }
        }
    }

    public class ComboBoxEdit : ComboEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemComboBox(); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemComboBox Properties { get { return (RepositoryItemComboBox)base.Properties; } }
        public ComboBoxEdit() { Properties.Items.Changed += (s, e) => Refill(); }
        protected override IList ItemsList { get { return Properties.Items; } }
        protected override int IndexOfValue(object value)
        {
            int i = Properties.Items.IndexOf(value);
            if (i < 0 && value != null) for (int k = 0; k < Properties.Items.Count; k++) if (Convert.ToString(Properties.Items[k]) == Convert.ToString(value)) return k;
            return i;
        }
        protected override void OnSelectedIndexChanged() { Properties.RaiseSelectedIndexChanged(this); }
        public object SelectedItem { get { return EditValue; } set { EditValue = value; } }
        public event EventHandler SelectedIndexChanged { add { Properties.SelectedIndexChanged += value; } remove { Properties.SelectedIndexChanged -= value; } }
        public event EventHandler SelectedValueChanged { add { Properties.SelectedValueChanged += value; } remove { Properties.SelectedValueChanged -= value; } }
    }

    public class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemImageComboBox(); }
        public new RepositoryItemImageComboBox Properties { get { return (RepositoryItemImageComboBox)base.Properties; } }
        public ImageComboBoxEdit() { Properties.Items.Changed += (s, e) => Refill(); }
        protected override IList ItemsList { get { return Properties.Items; } }
        protected override object ValueOfIndex(int index) { return index >= 0 && index < Properties.Items.Count ? Properties.Items[index].Value : null; }
        protected override int IndexOfValue(object value) { for (int i = 0; i < Properties.Items.Count; i++) if (Equals(Properties.Items[i].Value, value)) return i; return -1; }
        /// <summary>
        /// Only the Description is listed; the real ImageComboBoxEdit also draws each item's image
        /// beside its text.
        /// </summary>
        protected override string ItemText(int index) { return Properties.Items[index].Description; }
        protected override bool AllowsFreeText { get { return false; } }
        public new ImageComboBoxItem SelectedItem { get { int i = SelectedIndex; return i >= 0 ? Properties.Items[i] : null; } set { EditValue = value?.Value; } }
    }

    /// <summary>A drop-down list of the data source's rows showing DisplayMember; EditValue is the ValueMember.</summary>
    public class LookUpEdit : ComboEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemLookUpEdit(); }
        public new RepositoryItemLookUpEdit Properties { get { return (RepositoryItemLookUpEdit)base.Properties; } }
        /// <summary>
        /// Rows appear as one DisplayMember text each in a plain WinForms combo; the real
        /// LookUpEdit drops down a grid showing the item's Columns.
        /// </summary>
        private IList rows = new object[0];
        protected override IList ItemsList { get { return rows; } }
        protected override object ValueOfIndex(int index) { return index >= 0 && index < rows.Count ? Properties.GetMemberValue(rows[index], Properties.ValueMember) : null; }
        protected override int IndexOfValue(object value) { for (int i = 0; i < rows.Count; i++) if (RepositoryItemLookUpEditBase.ValuesEqual(ValueOfIndex(i), value)) return i; return -1; }
        protected override string ItemText(int index) { return Convert.ToString(Properties.GetMemberValue(rows[index], Properties.DisplayMember)); }
        protected override bool AllowsFreeText { get { return false; } }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var list = Properties.GetRows() ?? new object[0];
            if (!ReferenceEquals(list, rows) || Combo.Items.Count != list.Count) { rows = list; Refill(); }
        }
        public object GetSelectedDataRow() { int i = ItemIndex; return i >= 0 ? rows[i] : null; }
        public object GetColumnValue(string fieldName) { return Properties.GetMemberValue(GetSelectedDataRow(), fieldName); }
        public object GetColumnValue(LookUpColumnInfo column) { return GetColumnValue(column.FieldName); }
        public int ItemIndex { get { return IndexOfValue(EditValue); } set { EditValue = ValueOfIndex(value); } }
    }

    public class SpinEdit : TextEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemSpinEdit(); }
        public new RepositoryItemSpinEdit Properties { get { return (RepositoryItemSpinEdit)base.Properties; } }
        protected override Control CreateInnerControl()
        {
            var spin = new NumericUpDown { Minimum = decimal.MinValue, Maximum = decimal.MaxValue, DecimalPlaces = 0 };
            spin.ValueChanged += (s, e) => { if (!Updating) UserChanged(spin.Value); };
            return spin;
        }
        private NumericUpDown Spin { get { return Inner as NumericUpDown; } }
        public SpinEdit() { base.EditValue = 0m; }
        public decimal Value { get { try { return Convert.ToDecimal(EditValue ?? 0m); } catch { return 0m; } } set { EditValue = value; } }
        protected override void ShowValue(object value) { if (Spin != null) Spin.Value = Clamp(ToDecimal(value)); }
        private static decimal ToDecimal(object v) { try { return v == null || v == DBNull.Value ? 0m : Convert.ToDecimal(v); } catch { return 0m; } }
        private decimal Clamp(decimal v) { return Math.Max(Spin.Minimum, Math.Min(Spin.Maximum, v)); }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var s = Spin;
            if (s == null) return;
            bool limited = Properties.MaxValue != 0 || Properties.MinValue != 0;
            s.Minimum = limited ? Properties.MinValue : decimal.MinValue;
            s.Maximum = limited ? Math.Max(Properties.MinValue, Properties.MaxValue) : decimal.MaxValue;
            s.Increment = Properties.Increment;
            s.DecimalPlaces = Properties.IsFloatValue ? 2 : 0;
            s.ReadOnly = Properties.ReadOnly;
            s.Enabled = Enabled && !Properties.ReadOnly;
        }
    }

    public class DateEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemDateEdit(); }
        public new RepositoryItemDateEdit Properties { get { return (RepositoryItemDateEdit)base.Properties; } }
        public DateEdit() { foreach (Control c in Controls) if (c is FlowLayoutPanel) { Controls.Remove(c); break; } }
        protected override Control CreateInnerControl()
        {
            var picker = new DateTimePicker { Format = DateTimePickerFormat.Short };
            picker.ValueChanged += (s, e) => { if (!Updating) UserChanged(picker.Value); };
            return picker;
        }
        protected DateTimePicker Picker { get { return Inner as DateTimePicker; } }
        public DateTime DateTime { get { return EditValue is DateTime d ? d : DateTime.MinValue; } set { EditValue = value; } }
        protected override void ShowValue(object value)
        {
            if (Picker == null) return;
            // A DateTimePicker always shows some date, so a null, DBNull or out-of-range value
            // leaves the previous date on screen; the real DateEdit shows empty text for a null
            // value.
            if (value is DateTime d && d >= Picker.MinDate && d <= Picker.MaxDate) Picker.Value = d;
        }
        protected override void OnPropertiesChanged() { base.OnPropertiesChanged(); if (Picker != null) Picker.Enabled = Enabled && !Properties.ReadOnly; }
    }

    /// <summary>A time shown and typed through the item's date-time mask (EditValue is a DateTime).</summary>
    public class TimeEdit : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTimeEdit(); }
        public new RepositoryItemTimeEdit Properties { get { return (RepositoryItemTimeEdit)base.Properties; } }
        public TimeEdit() { foreach (Control c in Controls) if (c is FlowLayoutPanel) { Controls.Remove(c); break; } fEditValue = DateTime.Today; UpdateDisplay(); }
        public DateTime Time { get { return EditValue is DateTime d ? d : DateTime.MinValue; } set { EditValue = value; } }
    }

    /// <summary>Shows the colour; its button opens a ColorDialog.</summary>
    public class ColorEdit : PopupBaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemColorEdit(); }
        public new RepositoryItemColorEdit Properties { get { return (RepositoryItemColorEdit)base.Properties; } }
        public ColorEdit() { base.EditValue = Color.Empty; }
        public Color Color
        {
            get { var v = EditValue; if (v is Color c) return c; if (v is int i) return Color.FromArgb(i); return Color.Empty; }
            set { EditValue = Properties.StoreColorAsInteger ? (object)value.ToArgb() : value; }
        }
        protected override void ShowValue(object value) { if (MaskBox != null) { var c = Color; MaskBox.BackColor = c.IsEmpty ? SystemColors.Window : Color.FromArgb(255, c); MaskBox.Text = c.IsEmpty ? "" : (c.IsNamedColor ? c.Name : string.Format("{0}, {1}, {2}", c.R, c.G, c.B)); } }
        /// <summary>
        /// A modal ColorDialog stands in for the drop-down colour palette that the real ColorEdit
        /// opens.
        /// </summary>
        protected override void OnButtonClick(EditorButton button)
        {
            base.OnButtonClick(button);
            if (Properties.ReadOnly) return;
            using (var dlg = new ColorDialog { Color = Color, FullOpen = true })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) { Color = dlg.Color; }
        }
        public override void ShowPopup() { OnButtonClick(Properties.Buttons.Count > 0 ? Properties.Buttons[0] : new EditorButton()); }
    }

    public class CheckEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemCheckEdit(); }
        public new RepositoryItemCheckEdit Properties { get { return (RepositoryItemCheckEdit)base.Properties; } }
        private CheckBox Box { get { return Inner as CheckBox; } }
        public CheckEdit()
        {
            var box = new CheckBox { AutoCheck = true };
            box.CheckStateChanged += (s, e) => { if (!Updating) UserChanged(box.CheckState == CheckState.Checked ? Properties.ValueChecked : box.CheckState == CheckState.Indeterminate ? Properties.ValueGrayed : Properties.ValueUnchecked); };
            base.EditValue = false;
            SetInner(box);
        }
        protected override Size DefaultEditSize { get { return new Size(75, 19); } }
        public bool Checked { get { return Properties.ValuesChecked(EditValue); } set { EditValue = value ? Properties.ValueChecked : Properties.ValueUnchecked; } }
        public CheckState CheckState
        {
            get { return Checked ? CheckState.Checked : Properties.AllowGrayed && (EditValue == null || EditValue == DBNull.Value) ? CheckState.Indeterminate : CheckState.Unchecked; }
            set { EditValue = value == CheckState.Checked ? Properties.ValueChecked : value == CheckState.Indeterminate ? Properties.ValueGrayed : Properties.ValueUnchecked; }
        }
        public event EventHandler CheckedChanged { add { Properties.CheckedChanged += value; } remove { Properties.CheckedChanged -= value; } }
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); Properties.RaiseCheckedChanged(this); }
        protected override void ShowValue(object value)
        {
            if (Box == null) return;
            Box.CheckState = Properties.ValuesChecked(value) ? CheckState.Checked : Properties.AllowGrayed && (value == null || value == DBNull.Value) ? CheckState.Indeterminate : CheckState.Unchecked;
            Box.Text = Properties.Caption;
        }
        public override string DisplayText { get { return Properties.Caption; } }
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get { return Properties.Caption; } set { Properties.Caption = value ?? ""; if (Box != null) Box.Text = Properties.Caption; } }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Box == null) return;
            Box.Text = Properties.Caption;
            Box.AutoCheck = !Properties.ReadOnly;
            Box.ThreeState = Properties.AllowGrayed;
        }
    }

    public class PictureEdit : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemPictureEdit(); }
        public new RepositoryItemPictureEdit Properties { get { return (RepositoryItemPictureEdit)base.Properties; } }
        private PictureBox Box { get { return Inner as PictureBox; } }
        public PictureEdit() { SetInner(new PictureBox { SizeMode = PictureBoxSizeMode.Zoom }); }
        public Image Image { get { return ToImage(EditValue); } set { EditValue = value; } }
        private static Image ToImage(object v)
        {
            if (v is Image i) return i;
            if (v is byte[] bytes && bytes.Length > 0) { try { return Image.FromStream(new System.IO.MemoryStream(bytes)); } catch (ArgumentException) { return null; } }
            return null;
        }
        protected override void ShowValue(object value) { if (Box != null) Box.Image = ToImage(value); }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            if (Box == null) return;
            switch (Properties.SizeMode)
            {
                case PictureSizeMode.Clip: Box.SizeMode = PictureBoxSizeMode.Normal; break;
                // StretchHorizontal and StretchVertical stretch in both directions here, whereas
                // in the real PictureEdit these modes stretch along one direction only.
                case PictureSizeMode.Stretch: case PictureSizeMode.StretchHorizontal: case PictureSizeMode.StretchVertical: Box.SizeMode = PictureBoxSizeMode.StretchImage; break;
                // Decided only when properties change, from whatever image is shown at that
                // moment, so a newly set image keeps the earlier choice; the real Squeeze mode
                // checks each image as it is shown.
                case PictureSizeMode.Squeeze: Box.SizeMode = Box.Image != null && Box.Image.Width <= Box.Width && Box.Image.Height <= Box.Height ? PictureBoxSizeMode.CenterImage : PictureBoxSizeMode.Zoom; break;
                default: Box.SizeMode = PictureBoxSizeMode.Zoom; break;
            }
        }
        public override string DisplayText { get { return ""; } }
    }

    public class ProgressBarControl : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemProgressBar(); }
        public new RepositoryItemProgressBar Properties { get { return (RepositoryItemProgressBar)base.Properties; } }
        private ProgressBar Bar { get { return Inner as ProgressBar; } }
        public ProgressBarControl() { base.EditValue = 0; SetInner(new ProgressBar()); SetStyle(ControlStyles.Selectable, false); }
        protected override Size DefaultEditSize { get { return new Size(100, 18); } }
        public int Position { get { try { return Convert.ToInt32(EditValue ?? 0); } catch { return 0; } } set { EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value)); } }
        public void Increment(int value) { Position += value; }
        protected override void ShowValue(object value)
        {
            if (Bar == null) return;
            Bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum); Bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum);
            int v; try { v = Convert.ToInt32(value ?? 0); } catch { v = 0; }
            Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, v));
        }
        protected override void OnPropertiesChanged() { base.OnPropertiesChanged(); UpdateDisplay(); }
    }

    /// <summary>Radio buttons for the item's Items; EditValue is the chosen item's Value.</summary>
    public class RadioGroup : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemRadioGroup(); }
        public new RepositoryItemRadioGroup Properties { get { return (RepositoryItemRadioGroup)base.Properties; } }
        private readonly FlowLayoutPanel panel = new FlowLayoutPanel { FlowDirection = FlowDirection.TopDown, WrapContents = true };
        public RadioGroup() { Properties.Items.Changed += (s, e) => Rebuild(); SetInner(panel); }
        private void Rebuild()
        {
            panel.Controls.Clear();
            for (int i = 0; i < Properties.Items.Count; i++)
            {
                var item = Properties.Items[i];
                var rb = new RadioButton { Text = item.Description, Enabled = item.Enabled, AutoSize = true, Tag = item };
                int index = i;
                rb.CheckedChanged += (s, e) => { if (rb.Checked && !Updating) { selectedIndex = index; UserChanged(item.Value); Properties.RaiseSelectedIndexChanged(this); } };
                panel.Controls.Add(rb);
            }
            UpdateDisplay();
        }
        protected override void ShowValue(object value) { int selected = SelectedIndex; for (int i = 0; i < panel.Controls.Count; i++) ((RadioButton)panel.Controls[i]).Checked = i == selected; }
        /// <summary>The chosen item; items may share a value, so the index is kept while EditValue is still its value.</summary>
        private int selectedIndex = -1;
        public int SelectedIndex
        {
            get { return selectedIndex >= 0 && selectedIndex < Properties.Items.Count && Equals(Properties.Items[selectedIndex].Value, EditValue) ? selectedIndex : Properties.Items.GetItemIndexByValue(EditValue); }
            set { selectedIndex = value; EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null; UpdateDisplay(); }
        }
        public event EventHandler SelectedIndexChanged { add { Properties.SelectedIndexChanged += value; } remove { Properties.SelectedIndexChanged -= value; } }
    }

    /// <summary>A slider over the item's Minimum..Maximum; EditValue is the position.</summary>
    public class TrackBarControl : BaseEdit
    {
        protected override RepositoryItem CreateRepositoryItem() { return new RepositoryItemTrackBar(); }
        public new RepositoryItemTrackBar Properties { get { return (RepositoryItemTrackBar)base.Properties; } }
        private TrackBar Bar { get { return Inner as TrackBar; } }
        public TrackBarControl()
        {
            var bar = new TrackBar { TickStyle = TickStyle.BottomRight };
            bar.ValueChanged += (s, e) => { if (!Updating) UserChanged(bar.Value); };
            fEditValue = 0;
            SetInner(bar);
        }
        protected override Size DefaultEditSize { get { return new Size(104, 45); } }
        public int Value { get { try { return Convert.ToInt32(EditValue ?? 0); } catch { return 0; } } set { EditValue = value; } }
        protected override void ShowValue(object value)
        {
            var b = Bar;
            if (b == null) return;
            int v; try { v = Convert.ToInt32(value ?? 0); } catch { v = 0; }
            b.Value = Math.Max(b.Minimum, Math.Min(b.Maximum, v));
        }
        protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            var b = Bar;
            if (b == null) return;
            b.Minimum = Math.Min(Properties.Minimum, Properties.Maximum);
            b.Maximum = Math.Max(Properties.Minimum, Properties.Maximum);
            b.TickFrequency = Math.Max(1, Properties.TickFrequency);
            b.Enabled = Enabled && !Properties.ReadOnly;
            // Sets a fixed tooltip holding the value at the time properties change; the real track
            // bar shows the current value in a tooltip while the thumb is being dragged.
            if (Properties.ShowValueToolTip) ToolTip = Convert.ToString(Value);
            UpdateDisplay();
        }
    }

    public class ListBoxControl : ListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public IStyleController StyleController { get; set; }
        private SortOrder sortOrder;
        /// <summary>
        /// WinForms Sorted can only sort ascending, so Descending also sorts ascending in this
        /// stub, unlike the real ListBoxControl.
        /// </summary>
        public SortOrder SortOrder { get { return sortOrder; } set { sortOrder = value; Sorted = value != SortOrder.None; } }
        public ListBoxControl() { Appearance.Changed += (s, e) => Appearance.ApplyTo(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// Stored only: no item follows the mouse here, while the real list box highlights the item
        /// under the pointer and, depending on HotTrackSelectMode, selects it.
        /// </summary>
        public bool HotTrackItems { get; set; }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public object GetItem(int index) { return Items[index]; }
        public object GetItemValue(int index) { var item = Items[index]; return string.IsNullOrEmpty(ValueMember) ? item : FilterItemOnProperty(item, ValueMember); }
    }

    public class ImageListBoxControl : ListBoxControl
    {
        /// <summary>
        /// Stored only, so no images are drawn beside the items, unlike the real
        /// ImageListBoxControl.
        /// </summary>
        public object ImageList { get; set; }
    }

    /// <summary>A CheckedListBox whose Items are CheckedListBoxItems (value, description, state); ItemCheck uses the editors' event args.</summary>
    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public IStyleController StyleController { get; set; }
        private readonly CheckedListBoxItemCollection items;
        public CheckedListBoxControl()
        {
            items = new CheckedListBoxItemCollection(this);
            CheckOnClick = true;
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        public bool HotTrackItems { get; set; }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public new CheckedListBoxItemCollection Items { get { return items; } }
        public ObjectCollection BaseItems { get { return base.Items; } }
        public new event Controls.ItemCheckEventHandler ItemCheck;
        private bool syncing;
        protected override void OnItemCheck(System.Windows.Forms.ItemCheckEventArgs ice)
        {
            base.OnItemCheck(ice);
            if (syncing || ice.Index < 0 || ice.Index >= items.Count) return;
            var item = items[ice.Index];
            if (!item.Enabled) { ice.NewValue = ice.CurrentValue; return; }
            item.CheckState = ice.NewValue;
            int index = ice.Index; var state = ice.NewValue;
            // WinForms applies the new state after this call; the editors' event is raised once it stands.
            BeginInvokeSafe(() => ItemCheck?.Invoke(this, new Controls.ItemCheckEventArgs(index, state)));
        }
        private void BeginInvokeSafe(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        internal void SyncState(int index)
        {
            syncing = true;
            try { if (index >= 0 && index < base.Items.Count) SetItemCheckState(index, items[index].CheckState); }
            finally { syncing = false; }
        }
        public new void SetItemChecked(int index, bool value) { SetItemCheckState(index, value ? CheckState.Checked : CheckState.Unchecked); }
        public new void SetItemCheckState(int index, CheckState value)
        {
            items[index].CheckState = value;
            bool was = syncing; syncing = true;
            try { base.SetItemCheckState(index, value); } finally { syncing = was; }
            if (!was) ItemCheck?.Invoke(this, new Controls.ItemCheckEventArgs(index, value));
        }
        public object GetItemValue(int index) { return items[index].Value; }
        public int CheckedItemsCount { get { int n = 0; foreach (var i in items) if (i.CheckState == CheckState.Checked) n++; return n; } }
    }

    public class CheckedListBoxItemCollection : System.Collections.ObjectModel.Collection<CheckedListBoxItem>
    {
        private readonly CheckedListBoxControl owner;
        internal CheckedListBoxItemCollection(CheckedListBoxControl owner) { this.owner = owner; }
        public void AddRange(CheckedListBoxItem[] items) { foreach (var i in items) Add(i); }
        public int Add(object value, bool isChecked) { Add(new CheckedListBoxItem(value, isChecked)); return Count - 1; }
        public int Add(object value, string description) { Add(new CheckedListBoxItem(value, description)); return Count - 1; }
        public int Add(object value, string description, CheckState checkState, bool enabled) { Add(new CheckedListBoxItem(value, description, checkState, enabled)); return Count - 1; }
        /// <summary>The item holding this value (Items("Name") in the callers).</summary>
        public CheckedListBoxItem this[object value] { get { foreach (var i in this) if (Equals(i.Value, value)) return i; return null; } }
        public new CheckedListBoxItem this[int index] { get { return base[index]; } set { base[index] = value; } }
        public void BeginUpdate() { owner.BeginUpdate(); }
        public void EndUpdate() { owner.EndUpdate(); }
        protected override void InsertItem(int index, CheckedListBoxItem item) { base.InsertItem(index, item); owner.BaseItems.Insert(index, item); owner.SyncState(index); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); owner.BaseItems.RemoveAt(index); }
        protected override void ClearItems() { base.ClearItems(); owner.BaseItems.Clear(); }
        protected override void SetItem(int index, CheckedListBoxItem item) { base.SetItem(index, item); owner.BaseItems[index] = item; owner.SyncState(index); }
    }
}
