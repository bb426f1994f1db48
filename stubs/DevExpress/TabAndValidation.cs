// Stand-in: DevExpress.XtraTab (tab control/pages on WinForms TabControl) and
// DevExpress.XtraEditors.DXErrorProvider (error provider and validation rules on WinForms ErrorProvider).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);
    public class TabPageChangingEventArgs : TabPageChangedEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage prevPage, XtraTabPage page) : base(prevPage, page) { }
        public bool Cancel { get; set; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);

    public enum TabHeaderLocation { Top, Bottom, Left, Right }

    public class XtraTabPage : TabPage
    {
        public XtraTabPage() { }
        public XtraTabPage(string text) : base(text) { }
        public bool PageVisible { get { return pageVisible; } set { pageVisible = value; (Parent as XtraTabControl)?.ShowPages(); owner?.ShowPages(); } }
        private bool pageVisible = true;
        public bool PageEnabled { get { return Enabled; } set { Enabled = value; } }
        public Image Image { get; set; }
        public string Tooltip { get { return ToolTipText; } set { ToolTipText = value; } }
        internal XtraTabControl owner;
    }

    public class XtraTabPageCollection : CollectionBase, IEnumerable<XtraTabPage>
    {
        private readonly XtraTabControl owner;
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }
        public XtraTabPage this[int index] { get { return (XtraTabPage)List[index]; } }
        public XtraTabPage Add(string text) { var p = new XtraTabPage(text); Add(p); return p; }
        public int Add(XtraTabPage page) { return List.Add(page); }
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) List.Add(p); }
        public void Insert(int index, XtraTabPage page) { List.Insert(index, page); }
        public void Remove(XtraTabPage page) { List.Remove(page); }
        public bool Contains(XtraTabPage page) { return List.Contains(page); }
        public int IndexOf(XtraTabPage page) { return List.IndexOf(page); }
        protected override void OnInsertComplete(int index, object value) { ((XtraTabPage)value).owner = owner; owner.ShowPages(); }
        protected override void OnRemoveComplete(int index, object value) { ((XtraTabPage)value).owner = null; owner.ShowPages(); }
        protected override void OnClearComplete() { owner.ShowPages(); }
        IEnumerator<XtraTabPage> IEnumerable<XtraTabPage>.GetEnumerator() { foreach (XtraTabPage p in List) yield return p; }
    }

    /// <summary>A TabControl showing the pages whose PageVisible is set; SelectedPageChanging may cancel a switch.</summary>
    public class XtraTabControl : TabControl, ISupportInitialize
    {
        private bool syncing;
        private XtraTabPage lastPage;
        public XtraTabControl() { TabPages = new XtraTabPageCollection(this); }
        public new XtraTabPageCollection TabPages { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public DefaultBoolean HeaderAutoFill { get; set; }
        public DevExpress.XtraTab.TabHeaderLocation HeaderLocation { get { return (TabHeaderLocation)(int)Alignment; } set { Alignment = (TabAlignment)(int)value; } }
        public DefaultBoolean ShowTabHeader { get { return showTabHeader; } set { showTabHeader = value; } }
        private DefaultBoolean showTabHeader;
        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;
        public XtraTabPage SelectedTabPage { get { return SelectedTab as XtraTabPage; } set { if (value != null && base.TabPages.Contains(value)) SelectedTab = value; } }
        public int SelectedTabPageIndex { get { return SelectedTabPage == null ? -1 : TabPages.IndexOf(SelectedTabPage); } set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; } }
        public void BeginInit() { }
        public void EndInit() { ShowPages(); }
        internal void ShowPages()
        {
            syncing = true;
            try
            {
                var selected = SelectedTab;
                base.TabPages.Clear();
                foreach (XtraTabPage p in TabPages) if (p.PageVisible) base.TabPages.Add(p);
                if (selected != null && base.TabPages.Contains(selected)) SelectedTab = selected;
                lastPage = SelectedTab as XtraTabPage;
            }
            finally { syncing = false; }
        }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (syncing) return;
            var args = new TabPageChangingEventArgs(lastPage, e.TabPage as XtraTabPage);
            SelectedPageChanging?.Invoke(this, args);
            e.Cancel = args.Cancel;
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            if (syncing) return;
            var prev = lastPage;
            lastPage = SelectedTab as XtraTabPage;
            SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(prev, lastPage));
        }
    }
}

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType { None, Default, Information, Warning, Critical, User1, User2, User3, User4, User5, User6, User7, User8, User9 }
    public enum ValidationMode { Default, Auto, Manual }
    public enum ConditionOperator { None, Equals, NotEquals, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, BeginsWith, EndsWith, Contains, NotContains, Like, NotLike, IsBlank, IsNotBlank, AnyOf, NotAnyOf }

    public class DXErrorProvider : Component
    {
        private readonly ErrorProvider provider = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        private readonly Dictionary<Control, string> errors = new Dictionary<Control, string>();
        public DXErrorProvider() { }
        public DXErrorProvider(IContainer container) { container?.Add(this); }
        public ContainerControl ContainerControl { get { return provider.ContainerControl; } set { provider.ContainerControl = value; } }
        public void SetError(Control control, string errorText) { SetError(control, errorText, ErrorType.Default); }
        public void SetError(Control control, string errorText, ErrorType errorType)
        {
            if (string.IsNullOrEmpty(errorText)) errors.Remove(control); else errors[control] = errorText;
            provider.SetError(control, errorText ?? "");
        }
        public string GetError(Control control) { string s; return errors.TryGetValue(control, out s) ? s : ""; }
        public bool HasErrors { get { return errors.Count > 0; } }
        public void ClearErrors() { foreach (var c in new List<Control>(errors.Keys)) provider.SetError(c, ""); errors.Clear(); }
        public void SetIconAlignment(Control control, ErrorIconAlignment alignment) { provider.SetIconAlignment(control, alignment); }
        protected override void Dispose(bool disposing) { if (disposing) provider.Dispose(); base.Dispose(disposing); }
    }

    public abstract class ValidationRuleBase
    {
        public string ErrorText { get; set; } = "";
        public ErrorType ErrorType { get; set; } = ErrorType.Default;
        public abstract bool Validate(Control control, object value);
    }
    public class ValidationRule : ValidationRuleBase
    {
        public ConditionOperator ConditionOperator { get; set; }
        public bool CaseSensitive { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public override bool Validate(Control control, object value) { return ConditionValidationRule.Check(ConditionOperator, value, Value1, Value2, CaseSensitive); }
    }
    public class ConditionValidationRule : ValidationRule
    {
        public ConditionValidationRule() { }
        public ConditionValidationRule(string name, ConditionOperator op) { ConditionOperator = op; }
        public ConditionValidationRule(string name, ConditionOperator op, object value1) : this(name, op) { Value1 = value1; }
        public ConditionValidationRule(string name, ConditionOperator op, object value1, object value2) : this(name, op, value1) { Value2 = value2; }
        internal static bool Check(ConditionOperator op, object value, object v1, object v2, bool caseSensitive)
        {
            string s = value == null || value == DBNull.Value ? "" : Convert.ToString(value);
            string a = Convert.ToString(v1) ?? "";
            var cmp = caseSensitive ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
            switch (op)
            {
                case ConditionOperator.IsBlank: return s.Trim().Length == 0;
                case ConditionOperator.IsNotBlank: return s.Trim().Length > 0;
                case ConditionOperator.Equals: return string.Equals(s, a, cmp);
                case ConditionOperator.NotEquals: return !string.Equals(s, a, cmp);
                case ConditionOperator.BeginsWith: return s.StartsWith(a, cmp);
                case ConditionOperator.EndsWith: return s.EndsWith(a, cmp);
                case ConditionOperator.Contains: return s.IndexOf(a, cmp) >= 0;
                case ConditionOperator.NotContains: return s.IndexOf(a, cmp) < 0;
                case ConditionOperator.Greater: case ConditionOperator.Less: case ConditionOperator.GreaterOrEqual: case ConditionOperator.LessOrEqual:
                case ConditionOperator.Between: case ConditionOperator.NotBetween:
                    decimal x, lo, hi;
                    if (!decimal.TryParse(s, out x) || !decimal.TryParse(a, out lo)) return false;
                    if (op == ConditionOperator.Greater) return x > lo;
                    if (op == ConditionOperator.Less) return x < lo;
                    if (op == ConditionOperator.GreaterOrEqual) return x >= lo;
                    if (op == ConditionOperator.LessOrEqual) return x <= lo;
                    if (!decimal.TryParse(Convert.ToString(v2), out hi)) return false;
                    return (x >= lo && x <= hi) == (op == ConditionOperator.Between);
                default: return true;
            }
        }
    }

    public class ValidationFailedEventArgs : EventArgs
    {
        public ValidationFailedEventArgs(Control control, string errorText) { InvalidControl = control; ErrorText = errorText; }
        public Control InvalidControl { get; }
        public string ErrorText { get; set; }
    }
    public delegate void ValidationFailedEventHandler(object sender, ValidationFailedEventArgs e);
    public class ValidationSucceededEventArgs : EventArgs
    {
        public ValidationSucceededEventArgs(Control control) { ValidControl = control; }
        public Control ValidControl { get; }
    }
    public delegate void ValidationSucceededEventHandler(object sender, ValidationSucceededEventArgs e);

    /// <summary>Checks each control's value against its rule and marks the invalid ones with an error icon.</summary>
    public class DXValidationProvider : Component
    {
        private readonly Dictionary<Control, ValidationRuleBase> rules = new Dictionary<Control, ValidationRuleBase>();
        private readonly List<Control> invalid = new List<Control>();
        private readonly ErrorProvider provider = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        public DXValidationProvider() { }
        public DXValidationProvider(IContainer container) { container?.Add(this); }
        public ValidationMode ValidationMode { get; set; }
        public event ValidationFailedEventHandler ValidationFailed;
        public event ValidationSucceededEventHandler ValidationSucceeded;
        public void SetValidationRule(Control control, ValidationRuleBase rule)
        {
            if (rule == null) rules.Remove(control); else rules[control] = rule;
            if (ValidationMode == ValidationMode.Auto && rule != null) control.Validating += (s, e) => Validate(control);
        }
        public ValidationRuleBase GetValidationRule(Control control) { ValidationRuleBase r; return rules.TryGetValue(control, out r) ? r : null; }
        public bool Validate()
        {
            bool ok = true;
            foreach (var c in new List<Control>(rules.Keys)) ok &= Validate(c);
            return ok;
        }
        public bool Validate(Control control)
        {
            ValidationRuleBase rule;
            if (!rules.TryGetValue(control, out rule)) return true;
            object value = control is BaseEdit be ? be.EditValue : control.Text;
            if (rule.Validate(control, value))
            {
                invalid.Remove(control); provider.SetError(control, "");
                ValidationSucceeded?.Invoke(this, new ValidationSucceededEventArgs(control));
                return true;
            }
            if (!invalid.Contains(control)) invalid.Add(control);
            var e = new ValidationFailedEventArgs(control, rule.ErrorText);
            ValidationFailed?.Invoke(this, e);
            provider.SetError(control, string.IsNullOrEmpty(e.ErrorText) ? "Invalid value" : e.ErrorText);
            return false;
        }
        public IList<Control> GetInvalidControls() { return invalid.AsReadOnly(); }
        public void RemoveControlError(Control control) { invalid.Remove(control); provider.SetError(control, ""); }
        protected override void Dispose(bool disposing) { if (disposing) provider.Dispose(); base.Dispose(disposing); }
    }
}
