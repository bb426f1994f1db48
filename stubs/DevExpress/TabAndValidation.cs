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

    public class XtraTabPage : TabPage
    {
        public XtraTabPage() { }
        public XtraTabPage(string text) : base(text) { }
        public bool PageVisible { get { return pageVisible; } set { pageVisible = value; (Parent as XtraTabControl)?.ShowPages(); owner?.ShowPages(); } }
        private bool pageVisible = true;
        /// <summary>
        /// Image is only stored and never drawn on the tab header, unlike XtraTabPage, which shows
        /// it there.
        /// </summary>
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
        /// <summary>
        /// Appearance, LookAndFeel and HeaderAutoFill are only stored and never change how the tabs
        /// look, unlike DevExpress.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public DefaultBoolean HeaderAutoFill { get; set; }
        private DefaultBoolean showTabHeader;
        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;
        public XtraTabPage SelectedTabPage { get { return SelectedTab as XtraTabPage; } set { if (value != null && base.TabPages.Contains(value)) SelectedTab = value; } }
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
    public enum ValidationMode { Default, Auto, Manual }
    public enum ConditionOperator { None, Equals, NotEquals, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, BeginsWith, EndsWith, Contains, NotContains, Like, NotLike, IsBlank, IsNotBlank, AnyOf, NotAnyOf }

    public abstract class ValidationRuleBase
    {
        public string ErrorText { get; set; } = "";
        public abstract bool Validate(Control control, object value);
    }
    public class ValidationRule : ValidationRuleBase
    {
        public ConditionOperator ConditionOperator { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public override bool Validate(Control control, object value) { return ConditionValidationRule.Check(ConditionOperator, value, Value1, Value2); }
    }
    public class ConditionValidationRule : ValidationRule
    {
        internal static bool Check(ConditionOperator op, object value, object v1, object v2)
        {
            string s = value == null || value == DBNull.Value ? "" : Convert.ToString(value);
            string a = Convert.ToString(v1) ?? "";
            var cmp = StringComparison.OrdinalIgnoreCase;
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
                // None, Like, NotLike, AnyOf and NotAnyOf land here and pass any value, unlike
                // DevExpress, which tests Like, AnyOf and their negations.
                default: return true;
            }
        }
    }

    /// <summary>Checks each control's value against its rule and marks the invalid ones with an error icon.</summary>
    public class DXValidationProvider : Component, ISupportInitialize
    {
        private readonly Dictionary<Control, ValidationRuleBase> rules = new Dictionary<Control, ValidationRuleBase>();
        private readonly ErrorProvider provider = new ErrorProvider { BlinkStyle = ErrorBlinkStyle.NeverBlink };
        public DXValidationProvider() { }
        public DXValidationProvider(IContainer container) { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public ValidationMode ValidationMode { get; set; }
        public void SetValidationRule(Control control, ValidationRuleBase rule)
        {
            if (rule == null) { rules.Remove(control); provider.SetError(control, ""); return; }
            bool known = rules.ContainsKey(control);
            rules[control] = rule;
            if (ValidationMode == ValidationMode.Auto && !known) control.Validating += (s, e) => Validate(control);
        }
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
            bool valid = rule.Validate(control, value);
            provider.SetError(control, valid ? "" : (string.IsNullOrEmpty(rule.ErrorText) ? "Invalid value" : rule.ErrorText));
            return valid;
        }
        protected override void Dispose(bool disposing) { if (disposing) provider.Dispose(); base.Dispose(disposing); }
    }
}
