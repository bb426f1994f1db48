// Stand-in: DevExpress.XtraEditors.Repository (repository items = editor settings shared by editors and grid columns).
// Only the members the project calls; settings are plain state read by the stand-in editors.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public string GetDisplayText(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            // FormatType is not consulted: any non-empty FormatString is applied to an
            // IFormattable value. For example, 1234.5 with "n1" gives "1,234.5" under an English
            // culture, and "{0:n1}" goes through string.Format with the same result. In
            // DevExpress, a FormatType of None leaves the value unformatted.
            if (!string.IsNullOrEmpty(FormatString) && value is IFormattable f)
                return FormatString.Contains("{") ? string.Format(FormatString, value) : f.ToString(FormatString, null);
            return Convert.ToString(value);
        }
    }

    public class RepositoryItem : Component, ISupportInitialize
    {
        public RepositoryItem() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        private bool readOnly;
        public bool ReadOnly { get { return readOnly; } set { readOnly = value; OnPropertiesChanged(); } }
        public bool Enabled { get; set; } = true;
        public virtual bool AutoHeight { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public bool AllowFocused { get; set; } = true;
        public string NullText { get; set; } = "";
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public ExportMode ExportMode { get; set; }
        /// <summary>
        /// The name is derived from the class name, so RepositoryItemComboBox gives "ComboBox" and
        /// RepositoryItemProgressBar gives "ProgressBar". DevExpress items return the name of their
        /// editor class, such as "ComboBoxEdit" and "ProgressBarControl", so lookups in the editor
        /// registration use different keys here.
        /// </summary>
        public virtual string EditorTypeName { get { return GetType().Name.Replace("RepositoryItem", ""); } }
        public BaseEdit OwnerEdit { get; internal set; }
        public bool IsLoading { get { return loading > 0; } }
        private int loading;
        public virtual void BeginInit() { loading++; }
        public void EndInit() { if (loading > 0) loading--; }
        /// <summary>
        /// This method is empty here, so each setter called between BeginUpdate and EndUpdate still
        /// raises PropertiesChanged at once, and EndUpdate raises it once more. In DevExpress,
        /// BeginUpdate holds back change notifications until the matching EndUpdate.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { OnPropertiesChanged(); }

        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event CustomDisplayTextEventHandler CustomDisplayText;
        public event KeyEventHandler KeyDown;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event EventHandler Enter;
        public event EventHandler Leave;
        internal event EventHandler PropertiesChanged;
        protected internal void OnPropertiesChanged() { PropertiesChanged?.Invoke(this, EventArgs.Empty); }

        internal void RaiseEditValueChanged(object sender, EventArgs e) { EditValueChanged?.Invoke(sender, e); }
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) { EditValueChanging?.Invoke(sender, e); }
        internal void RaiseKeyDown(object sender, KeyEventArgs e) { KeyDown?.Invoke(sender, e); }
        internal void RaiseKeyPress(object sender, KeyPressEventArgs e) { KeyPress?.Invoke(sender, e); }
        internal void RaiseClick(object sender, EventArgs e) { Click?.Invoke(sender, e); }
        internal void RaiseDoubleClick(object sender, EventArgs e) { DoubleClick?.Invoke(sender, e); }
        internal void RaiseEnter(object sender, EventArgs e) { Enter?.Invoke(sender, e); }
        internal void RaiseLeave(object sender, EventArgs e) { Leave?.Invoke(sender, e); }

        /// <summary>Display text of a value under this item's settings (used by editors and grid cells).</summary>
        public string GetDisplayText(object editValue) { return GetDisplayText((FormatInfo)null, editValue); }
        /// <summary>Display text of a value under the given format (null: DisplayFormat), after CustomDisplayText.</summary>
        public virtual string GetDisplayText(FormatInfo format, object editValue)
        {
            string text = editValue == null || editValue == DBNull.Value ? NullText : (format ?? DisplayFormat).GetDisplayText(editValue);
            return RaiseCustomDisplayText(null, editValue, text);
        }
        private object displaySender;
        /// <summary>GetDisplayText with the editor asking for it as CustomDisplayText's sender.</summary>
        internal string DisplayTextFor(object sender, object editValue)
        {
            var was = displaySender;
            displaySender = sender;
            try { return GetDisplayText((FormatInfo)null, editValue); }
            finally { displaySender = was; }
        }
        internal string RaiseCustomDisplayText(object sender, object editValue, string text)
        {
            if (CustomDisplayText != null) { var e = new CustomDisplayTextEventArgs(editValue, text); CustomDisplayText(sender ?? displaySender ?? OwnerEdit ?? (object)this, e); text = e.DisplayText; }
            return text;
        }
        internal bool HasCustomDisplayText { get { return CustomDisplayText != null; } }

        protected virtual bool NeededKeysContains(Keys key) { return false; }
        public virtual bool IsNeededKey(Keys keyData) { return NeededKeysContains(keyData & Keys.KeyCode); }
        internal bool IsNeededKeyInternal(Keys keyData) { return IsNeededKey(keyData); }
        protected virtual bool UseMaskBox { get { return true; } }

        /// <summary>Creates the stand-in editor for this item (used by grid columns and bar edit items).</summary>
        public virtual BaseEdit CreateEditor()
        {
            var info = DevExpress.XtraEditors.Registrator.EditorRegistrationInfo.Default.Editors[EditorTypeName];
            if (info != null && info.EditorType != null && typeof(BaseEdit).IsAssignableFrom(info.EditorType))
            {
                var edit = (BaseEdit)Activator.CreateInstance(info.EditorType);
                edit.AssignProperties(this);
                return edit;
            }
            var e2 = CreateDefaultEditor();
            e2.AssignProperties(this);
            return e2;
        }
        internal virtual BaseEdit CreateDefaultEditor() { return new TextEdit(); }

        /// <summary>A new item of the same kind with the same settings.</summary>
        public virtual object Clone()
        {
            var copy = (RepositoryItem)Activator.CreateInstance(GetType());
            copy.Assign(this);
            return copy;
        }

        /// <summary>Copies the settings of another item of the same kind (shallow: collections are shared).</summary>
        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            readOnly = item.readOnly; Enabled = item.Enabled; BorderStyle = item.BorderStyle; NullText = item.NullText; Tag = item.Tag;
            Appearance.Assign(item.Appearance);
            DisplayFormat.FormatType = item.DisplayFormat.FormatType; DisplayFormat.FormatString = item.DisplayFormat.FormatString;
            EditFormat.FormatType = item.EditFormat.FormatType; EditFormat.FormatString = item.EditFormat.FormatString;
            EditValueChanged += item.EditValueChanged; EditValueChanging += item.EditValueChanging; CustomDisplayText += item.CustomDisplayText;
            KeyDown += item.KeyDown; KeyPress += item.KeyPress; Click += item.Click; DoubleClick += item.DoubleClick;
            Enter += item.Enter; Leave += item.Leave;
        }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        public MaskProperties Mask { get; private set; } = new MaskProperties();
        public int MaxLength { get; set; }
        private char passwordChar;
        private bool useSystemPasswordChar;
        public char PasswordChar { get { return passwordChar; } set { passwordChar = value; OnPropertiesChanged(); } }
        public bool UseSystemPasswordChar { get { return useSystemPasswordChar; } set { useSystemPasswordChar = value; OnPropertiesChanged(); } }
        public CharacterCasing CharacterCasing { get; set; }
        public bool HideSelection { get; set; } = true;
        internal override BaseEdit CreateDefaultEditor() { return new TextEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemTextEdit t) { Mask = t.Mask; MaxLength = t.MaxLength; PasswordChar = t.PasswordChar; UseSystemPasswordChar = t.UseSystemPasswordChar; CharacterCasing = t.CharacterCasing; }
        }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public bool WordWrap { get; set; } = true;
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
        public bool AcceptsReturn { get; set; } = true;
        public bool AcceptsTab { get; set; }
        internal override BaseEdit CreateDefaultEditor() { return new MemoEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemMemoEdit m) { WordWrap = m.WordWrap; ScrollBars = m.ScrollBars; AcceptsReturn = m.AcceptsReturn; AcceptsTab = m.AcceptsTab; }
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        private readonly EditorButton defaultButton = new EditorButton();
        public RepositoryItemButtonEdit() { Buttons.Add(defaultButton); }
        /// <summary>Designer code adds the whole button list inside BeginInit/EndInit, so the default button gives way to it.</summary>
        public override void BeginInit()
        {
            if (!IsLoading && Buttons.Count == 1 && Buttons[0] == defaultButton) Buttons.Clear();
            base.BeginInit();
        }
        public EditorButtonCollection Buttons { get; private set; } = new EditorButtonCollection();
        private TextEditStyles textEditStyle;
        public TextEditStyles TextEditStyle { get { return textEditStyle; } set { textEditStyle = value; OnPropertiesChanged(); } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { ButtonClick?.Invoke(sender, e); }
        internal void RaiseButtonPressed(object sender, ButtonPressedEventArgs e) { ButtonPressed?.Invoke(sender, e); }
        internal override BaseEdit CreateDefaultEditor() { return new ButtonEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemButtonEdit b) { Buttons = b.Buttons; textEditStyle = b.textEditStyle; ButtonClick += b.ButtonClick; ButtonPressed += b.ButtonPressed; }
        }
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { Buttons[0].Kind = ButtonPredefines.Combo; }
        public event EventHandler Popup;
        public event CancelEventHandler QueryPopUp;
        internal void RaisePopup(object sender) { Popup?.Invoke(sender, EventArgs.Empty); }
        internal bool RaiseQueryPopUp(object sender) { var e = new CancelEventArgs(); QueryPopUp?.Invoke(sender, e); return !e.Cancel; }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public ComboBoxItemCollection Items { get; private set; } = new ComboBoxItemCollection();
        public bool Sorted { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public int DropDownRows { get; set; } = 7;
        public bool AutoComplete { get; set; } = true;
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        internal void RaiseSelectedIndexChanged(object sender) { SelectedIndexChanged?.Invoke(sender, EventArgs.Empty); SelectedValueChanged?.Invoke(sender, EventArgs.Empty); }
        internal override BaseEdit CreateDefaultEditor() { return new ComboBoxEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemComboBox c) { Items = c.Items; Sorted = c.Sorted; SelectedIndexChanged += c.SelectedIndexChanged; SelectedValueChanged += c.SelectedValueChanged; }
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public new ImageComboBoxItemCollection Items { get; private set; } = new ImageComboBoxItemCollection();
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            var item = Items.GetItem(editValue);
            return item != null ? RaiseCustomDisplayText(null, editValue, item.Description) : base.GetDisplayText(format, editValue);
        }
        internal override BaseEdit CreateDefaultEditor() { return new ImageComboBoxEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemImageComboBox c) { Items = c.Items; SmallImages = c.SmallImages; }
        }
    }

    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        private object dataSource;
        public object DataSource { get { return dataSource; } set { dataSource = value; OnPropertiesChanged(); } }
        public string DisplayMember { get; set; } = "";
        public string ValueMember { get; set; } = "";
        public int DropDownRows { get; set; } = 7;
        public bool ShowFooter { get; set; } = true;
        public bool ShowLines { get; set; } = true;
        public SearchMode SearchMode { get; set; }
        public HighlightStyle HighlightedItemStyle { get; set; }
        public BestFitMode BestFitMode { get; set; }
        public int AutoSearchColumnIndex { get; set; }

        /// <summary>The rows of the data source as a list (DataTable/DataView/IList/IListSource).</summary>
        internal IList GetRows()
        {
            object src = dataSource;
            if (src is IListSource ls) src = ls.GetList();
            return src as IList;
        }
        /// <summary>A field of a row; a field the rows lack is asked for through GetNotInListValue.</summary>
        internal object GetMemberValue(object row, string member)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(member)) return row;
            var prop = TypeDescriptor.GetProperties(row).Find(member, true);
            if (prop != null) return prop.GetValue(row);
            if (GetNotInListValue == null) return null;
            var rows = GetRows();
            var e = new GetNotInListValueEventArgs(member, rows == null ? -1 : rows.IndexOf(row));
            GetNotInListValue(OwnerEdit ?? (object)this, e);
            return e.Value;
        }
        public event GetNotInListValueEventHandler GetNotInListValue;
        public int SortColumnIndex { get; set; }
        public object GetDataSourceRowByKeyValue(object keyValue)
        {
            var rows = GetRows();
            if (rows == null) return null;
            foreach (var row in rows) if (ValuesEqual(GetMemberValue(row, ValueMember), keyValue)) return row;
            return null;
        }
        public object GetKeyValueByDisplayText(string displayText)
        {
            var rows = GetRows();
            if (rows == null) return null;
            foreach (var row in rows) if (Convert.ToString(GetMemberValue(row, DisplayMember)) == displayText) return GetMemberValue(row, ValueMember);
            return null;
        }
        internal static bool ValuesEqual(object a, object b)
        {
            if (a == null || a == DBNull.Value) return b == null || b == DBNull.Value;
            if (b == null || b == DBNull.Value) return false;
            if (a.Equals(b)) return true;
            try { return Convert.ToString(a) == Convert.ToString(b); } catch { return false; }
        }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            var row = GetDataSourceRowByKeyValue(editValue);
            return row != null ? RaiseCustomDisplayText(null, editValue, Convert.ToString(GetMemberValue(row, DisplayMember))) : base.GetDisplayText(format, editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEditBase l) { dataSource = l.dataSource; DisplayMember = l.DisplayMember; ValueMember = l.ValueMember; GetNotInListValue += l.GetNotInListValue; }
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public LookUpColumnInfoCollection Columns { get; private set; } = new LookUpColumnInfoCollection();
        internal override BaseEdit CreateDefaultEditor() { return new LookUpEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEdit l) Columns = l.Columns;
        }
    }

    /// <summary>
    /// This item has no Assign override of its own, so Clone and Assign copy only the button-edit
    /// settings and leave MinValue and MaxValue at their defaults. The same holds for the time and
    /// spin items below, while DevExpress Assign copies these properties too.
    /// </summary>
    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MinValue;
        public RepositoryItemTimeEdit CalendarTimeProperties { get; } = new RepositoryItemTimeEdit();
        internal override BaseEdit CreateDefaultEditor() { return new DateEdit(); }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemTimeEdit() { Buttons[0].Kind = ButtonPredefines.SpinUp; Mask.MaskType = MaskType.DateTime; Mask.EditMask = "T"; }
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MinValue;
        internal override BaseEdit CreateDefaultEditor() { return new TimeEdit(); }
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemSpinEdit() { Buttons[0].Kind = ButtonPredefines.SpinUp; }
        public decimal MinValue { get; set; }
        public decimal MaxValue { get; set; }
        public decimal Increment { get; set; } = 1;
        public bool IsFloatValue { get; set; } = true;
        internal override BaseEdit CreateDefaultEditor() { return new SpinEdit(); }
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public bool StoreColorAsInteger { get; set; }
        internal override BaseEdit CreateDefaultEditor() { return new ColorEdit(); }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        public string Caption { get; set; } = "";
        public CheckStyles CheckStyle { get; set; }
        public Image PictureChecked { get; set; }
        public Image PictureUnchecked { get; set; }
        public Image PictureGrayed { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public bool AllowGrayed { get; set; }
        public int RadioGroupIndex { get; set; } = -1;
        public int ImageIndexChecked { get; set; } = -1;
        public int ImageIndexUnchecked { get; set; } = -1;
        public object Images { get; set; }
        public event EventHandler CheckedChanged;
        internal void RaiseCheckedChanged(object sender) { CheckedChanged?.Invoke(sender, EventArgs.Empty); }
        public override string GetDisplayText(FormatInfo format, object editValue) { return RaiseCustomDisplayText(null, editValue, ValuesChecked(editValue) ? "Checked" : "Unchecked"); }
        internal bool ValuesChecked(object value) { return value != null && value != DBNull.Value && (Equals(value, ValueChecked) || (value is bool b && b) || Convert.ToString(value) == Convert.ToString(ValueChecked)); }
        internal override BaseEdit CreateDefaultEditor() { return new CheckEdit(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemCheckEdit c) { Caption = c.Caption; ValueChecked = c.ValueChecked; ValueUnchecked = c.ValueUnchecked; CheckedChanged += c.CheckedChanged; }
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        public PictureSizeMode SizeMode { get; set; }
        public ContentAlignment PictureAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public bool ShowMenu { get; set; } = true;
        public DefaultBoolean ShowZoomSubMenu { get; set; }
        public override string GetDisplayText(FormatInfo format, object editValue) { return ""; }
        internal override BaseEdit CreateDefaultEditor() { return new PictureEdit(); }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 100;
        public int Step { get; set; } = 10;
        public bool PercentView { get; set; } = true;
        public bool ShowTitle { get; set; }
        public ProgressViewStyle ProgressViewStyle { get; set; }
        public override string GetDisplayText(FormatInfo format, object editValue)
        {
            if (!ShowTitle) return "";
            try { int v = Convert.ToInt32(editValue); return PercentView && Maximum > Minimum ? (100 * (v - Minimum) / (Maximum - Minimum)) + "%" : v.ToString(); } catch { return ""; }
        }
        internal override BaseEdit CreateDefaultEditor() { return new ProgressBarControl(); }
    }

    /// <summary>
    /// There is no CreateDefaultEditor override here, so CreateEditor falls back to a TextEdit
    /// unless an editor is registered under "MarqueeProgressBar". DevExpress creates a
    /// MarqueeProgressBarControl for this item.
    /// </summary>
    public class RepositoryItemMarqueeProgressBar : RepositoryItem
    {
        public bool ShowTitle { get; set; }
        public int MarqueeAnimationSpeed { get; set; } = 100;
        public DevExpress.Utils.Drawing.ProgressAnimationMode ProgressAnimationMode { get; set; }
        public ProgressViewStyle ProgressViewStyle { get; set; }
        public bool Stopped { get; set; }
        public override string GetDisplayText(FormatInfo format, object editValue) { return ShowTitle ? Convert.ToString(editValue) : ""; }
            }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public HorzAlignment GlyphAlignment { get; set; }
        public int Columns { get; set; }
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object sender) { SelectedIndexChanged?.Invoke(sender, EventArgs.Empty); }
        internal override BaseEdit CreateDefaultEditor() { return new RadioGroup(); }
    }

    public class TrackBarLabel
    {
        public TrackBarLabel() { }
        public TrackBarLabel(string label, int value) { Label = label; Value = value; }
        public string Label { get; set; }
        public int Value { get; set; }
        public bool Visible { get; set; } = true;
    }
    public class TrackBarLabelCollection : System.Collections.ObjectModel.Collection<TrackBarLabel>
    {
        public void AddRange(TrackBarLabel[] labels) { foreach (var l in labels) Add(l); }
    }
    public class RepositoryItemTrackBar : RepositoryItem
    {
        private int minimum, maximum = 10;
        public int Minimum { get { return minimum; } set { minimum = value; OnPropertiesChanged(); } }
        public int Maximum { get { return maximum; } set { maximum = value; OnPropertiesChanged(); } }
        public int TickFrequency { get; set; } = 1;
        public bool ShowLabels { get; set; }
        public bool ShowValueToolTip { get; set; }
        public TrackBarLabelCollection Labels { get; } = new TrackBarLabelCollection();
        public Orientation Orientation { get; set; }
        internal override BaseEdit CreateDefaultEditor() { return new TrackBarControl(); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemTrackBar t) { minimum = t.minimum; maximum = t.maximum; TickFrequency = t.TickFrequency; ShowLabels = t.ShowLabels; ShowValueToolTip = t.ShowValueToolTip; }
        }
    }

    /// <summary>Repository of items shared by editors in a grid.</summary>
    public class RepositoryItemCollection : CollectionBase
    {
        public RepositoryItem this[int index] { get { return (RepositoryItem)List[index]; } }
        public int Add(RepositoryItem item) { return List.Add(item); }
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) List.Add(i); }
        public bool Contains(RepositoryItem item) { return List.Contains(item); }
        public void Remove(RepositoryItem item) { List.Remove(item); }
    }

}
