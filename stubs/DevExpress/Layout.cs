// Stand-in: DevExpress.XtraLayout (layout control, groups and items), built on a WinForms container control.
// Each item places its control at the item's designed bounds (scaled to the control's size) with its caption beside it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }

    /// <summary>Item padding; note the argument order left, right, top, bottom.</summary>
    public struct Padding
    {
        public Padding(int all) { Left = Right = Top = Bottom = all; }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get { return Left == Right && Left == Top && Left == Bottom ? Left : -1; } set { Left = Right = Top = Bottom = value; } }
        public int Width { get { return Left + Right; } }
        public int Height { get { return Top + Bottom; } }
        public static readonly Padding Empty = new Padding(0);
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }
    public enum TextAlignMode { UseParentOptions, AlignInGroups, AlignInLayoutControl, AlignInGroupsRecursive, CustomSize, AutoSize }
    public enum TextAlignModeGroup { UseParentOptions, AlignLocal, AlignWithChildren, AutoSize, CustomSize }
    public enum TextAlignModeItem { UseParentOptions, AutoSize, CustomSize }

    public class OptionsView
    {
        public bool HighlightFocusedItem { get; set; }
        public bool AllowHotTrack { get; set; }
    }
    public class OptionsCustomizationForm
    {
        public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; }
    }
    public class OptionsItemText
    {
        public TextAlignMode TextAlignMode { get; set; }
        public int TextToControlDistance { get; set; } = 5;
    }
    public class OptionsItemTextGroup
    {
        public TextAlignModeGroup TextAlignMode { get; set; }
    }
    public class LayoutAppearanceCollection
    {
        public AppearanceObject Control { get; } = new AppearanceObject();
        public AppearanceObject DisabledLayoutItem { get; } = new AppearanceObject();
    }

    /// <summary>Base of layout items: designed bounds, caption text and options (mostly plain state).</summary>
    public class BaseLayoutItem : Component, ISupportInitialize
    {
        private string text = "";
        private Point location;
        private Size size = new Size(100, 24);
        private LayoutVisibility visibility;
        private bool textVisible = true;
        public string Name { get; set; } = "";
        public string Text { get { return text; } set { text = value ?? ""; Changed(); } }
        public string CustomizationFormText { get; set; } = "";
        public Point Location { get { return location; } set { location = value; Changed(); } }
        public Size Size { get { return size; } set { size = value; Changed(); } }
        public int X { get { return location.X; } set { Location = new Point(value, location.Y); } }
        public int Y { get { return location.Y; } set { Location = new Point(location.X, value); } }
        public int Width { get { return size.Width; } set { Size = new Size(value, size.Height); } }
        public int Height { get { return size.Height; } set { Size = new Size(size.Width, value); } }
        public Rectangle Bounds { get { return new Rectangle(location, size); } }
        public DevExpress.XtraLayout.Utils.Padding Padding { get; set; } = new DevExpress.XtraLayout.Utils.Padding(2);
        public DevExpress.XtraLayout.Utils.Padding Spacing { get; set; }
        public bool TextVisible { get { return textVisible; } set { textVisible = value; Changed(); } }
        public Size TextSize { get; set; }
        public Locations TextLocation { get; set; }
        public TextAlignModeItem TextAlignMode { get; set; }
        public int TextToControlDistance { get; set; } = 5;
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public LayoutVisibility Visibility { get { return visibility; } set { visibility = value; Changed(); } }
        /// <summary>
        /// MinSize, MaxSize and SizeConstraintsType are only stored in this stub, and the layout
        /// never reads them. DevExpress applies them when it sizes the item.
        /// </summary>
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public ContentAlignment ControlAlignment { get; set; }
        public bool AllowHotTrack { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public object Tag { get; set; }
        public Image Image { get; set; }
        public LayoutControlGroup Parent { get; internal set; }
        public LayoutControl Owner { get { return Parent?.Owner; } }
        public virtual void BeginInit() { }
        public virtual void EndInit() { Changed(); }
        /// <summary>
        /// Here hiding only sets Visibility to Never, and the item stays in its group's Items.
        /// DevExpress also moves the item into the customization form's list of hidden items.
        /// </summary>
        public void HideToCustomization() { Visibility = LayoutVisibility.Never; }
        protected void Changed() { Owner?.RequestLayout(); }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        private Control control;
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layoutControl, Control control) { Control = control; layoutControl?.Root?.AddItem(this); }
        public Control Control { get { return control; } set { control = value; Changed(); } }
    }

    public class EmptySpaceItem : BaseLayoutItem { public EmptySpaceItem() { TextVisible = false; } }
    public class SimpleLabelItem : LayoutControlItem { }
    public class SimpleSeparator : BaseLayoutItem { public SimpleSeparator() { TextVisible = false; } }
    public class SplitterItem : BaseLayoutItem { public SplitterItem() { TextVisible = false; } }

    public class LayoutGroupItemCollection : Collection<BaseLayoutItem>
    {
        private readonly LayoutControlGroup owner;
        internal LayoutGroupItemCollection(LayoutControlGroup owner) { this.owner = owner; }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, BaseLayoutItem item) { item.Parent = owner; base.InsertItem(index, item); owner.Owner?.RequestLayout(); }
        protected override void RemoveItem(int index) { this[index].Parent = null; base.RemoveItem(index); owner.Owner?.RequestLayout(); }
        protected override void ClearItems() { foreach (var i in this) i.Parent = null; base.ClearItems(); owner.Owner?.RequestLayout(); }
    }

    public class LayoutControlGroup : BaseLayoutItem
    {
        public LayoutControlGroup() { Items = new LayoutGroupItemCollection(this); }
        public LayoutGroupItemCollection Items { get; }
        public bool GroupBordersVisible { get; set; } = true;
        public OptionsItemTextGroup OptionsItemText { get; } = new OptionsItemTextGroup();
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        /// <summary>
        /// Expanded is only stored in this stub. A group set to false still has its items laid out
        /// and shown, unlike DevExpress, which collapses the group and hides its contents.
        /// </summary>
        public bool Expanded { get; set; } = true;
        public new TextAlignModeGroup TextAlignMode { get; set; }
        internal LayoutControl RootOwner;
        public new LayoutControl Owner { get { return RootOwner ?? Parent?.Owner; } }
        public int Count { get { return Items.Count; } }
        private bool enabled = true;
        /// <summary>Enables or disables the controls of every item in the group.</summary>
        public bool Enabled { get { return enabled; } set { enabled = value; SetEnabled(this, value); } }
        private static void SetEnabled(LayoutControlGroup g, bool value)
        {
            foreach (var i in g.Items)
            {
                if (i is LayoutControlGroup sub) SetEnabled(sub, value);
                else if (i is LayoutControlItem lci && lci.Control != null) lci.Control.Enabled = value;
            }
        }
        public LayoutControlItem AddItem() { var i = new LayoutControlItem(); Items.Add(i); return i; }
        public LayoutControlItem AddItem(string text) { var i = new LayoutControlItem { Text = text }; Items.Add(i); return i; }
        public LayoutControlItem AddItem(string text, Control control)
        {
            var i = new LayoutControlItem { Text = text, Control = control };
            // Items added by code go below the ones already there.
            int bottom = 0, width = Math.Max(Width - 10, 100);
            foreach (var it in Items) bottom = Math.Max(bottom, it.Y + it.Height);
            i.Location = new Point(0, bottom); i.Size = new Size(width, Math.Max(24, control == null ? 24 : control.Height + 4));
            Items.Add(i);
            return i;
        }
        public BaseLayoutItem AddItem(BaseLayoutItem item) { Items.Add(item); return item; }
        public LayoutControlGroup AddGroup() { var g = new LayoutControlGroup(); Items.Add(g); return g; }
        public LayoutControlGroup AddGroup(string text) { var g = new LayoutControlGroup { Text = text }; Items.Add(g); return g; }
        public void Remove(BaseLayoutItem item) { Items.Remove(item); }
        public void Clear() { Items.Clear(); }
        public void BeginUpdate() { }
        public void EndUpdate() { Owner?.RequestLayout(); }
    }

    /// <summary>Hosts controls and places each one where its layout item says, with the item's caption beside it.</summary>
    public class LayoutControl : ContainerControl, ISupportInitialize, DevExpress.XtraEditors.IStyleController
    {
        private LayoutControlGroup root;
        private readonly Dictionary<BaseLayoutItem, Label> captions = new Dictionary<BaseLayoutItem, Label>();
        private readonly List<KeyValuePair<BaseLayoutItem, Rectangle>> painted = new List<KeyValuePair<BaseLayoutItem, Rectangle>>();
        private int initCount;
        private bool layingOut;

        public LayoutControl()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
            Root = new LayoutControlGroup { Name = "Root", GroupBordersVisible = false, TextVisible = false };
        }
        /// <summary>The parent's, as for the grid: the controls laid out share the form's currency managers.</summary>
        public override BindingContext BindingContext { get { return Parent?.BindingContext; } set { base.BindingContext = value; } }
        public LayoutControlGroup Root
        {
            get { return root; }
            set { if (root != null) root.RootOwner = null; root = value; if (root != null) root.RootOwner = this; RequestLayout(); }
        }
        public OptionsView OptionsView { get; } = new OptionsView();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public LayoutAppearanceCollection Appearance { get; } = new LayoutAppearanceCollection();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool AllowCustomization { get; set; } = true;
        public IEnumerable<BaseLayoutItem> Items { get { var l = new List<BaseLayoutItem>(); Collect(root, l); return l; } }
        private static void Collect(LayoutControlGroup g, List<BaseLayoutItem> l) { if (g == null) return; foreach (var i in g.Items) { l.Add(i); if (i is LayoutControlGroup sub) Collect(sub, l); } }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; RequestLayout(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { if (initCount > 0) initCount--; RequestLayout(); }
        /// <summary>
        /// In this stub, BestFit only reruns the layout with each item's designed size. DevExpress
        /// resizes the items to fit their contents.
        /// </summary>
        public void BestFit() { RequestLayout(); }
        internal void RequestLayout() { if (initCount == 0 && !layingOut) { PerformLayout(); Invalidate(); } }

        /// <summary>
        /// Each item's designed bounds are scaled by the ratio of client size to design size, with
        /// a factor of at least 0.2. Heights of 40 pixels or less are not scaled. For example, a
        /// 400-wide design in an 800-wide control doubles every X and width. DevExpress instead
        /// tiles its items and sizes them from their constraints.
        /// </summary>
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (initCount > 0 || root == null || layingOut) return;
            layingOut = true;
            try
            {
                painted.Clear();
                Size design = DesignSize(root);
                float sx = design.Width > 0 ? Math.Max(0.2f, ClientSize.Width / (float)design.Width) : 1f;
                float sy = design.Height > 0 ? Math.Max(0.2f, ClientSize.Height / (float)design.Height) : 1f;
                ArrangeGroup(root, new Point(0, 0), sx, sy, true);
            }
            finally { layingOut = false; }
        }
        private static Size DesignSize(LayoutControlGroup g)
        {
            int w = 0, h = 0;
            foreach (var i in g.Items) { if (i.Visibility == LayoutVisibility.Never) continue; w = Math.Max(w, i.X + i.Width); h = Math.Max(h, i.Y + i.Height); }
            if (g.GroupBordersVisible) { w += 10; h += 10 + (g.TextVisible ? 20 : 0); }
            return new Size(Math.Max(w, g.Width), Math.Max(h, g.Height));
        }
        private void ArrangeGroup(LayoutControlGroup group, Point origin, float sx, float sy, bool visible)
        {
            foreach (var item in group.Items)
            {
                bool shown = visible && item.Visibility != LayoutVisibility.Never && item.Visibility != LayoutVisibility.OnlyInCustomization;
                var r = new Rectangle(origin.X + (int)(item.X * sx), origin.Y + (int)(item.Y * sy), (int)(item.Width * sx), item.Height > 40 ? (int)(item.Height * sy) : item.Height);
                if (item is LayoutControlGroup sub)
                {
                    if (shown && sub.GroupBordersVisible) painted.Add(new KeyValuePair<BaseLayoutItem, Rectangle>(sub, r));
                    int top = sub.GroupBordersVisible ? (sub.TextVisible ? Font.Height + 8 : 5) : 0;
                    int side = sub.GroupBordersVisible ? 5 : 0;
                    ArrangeGroup(sub, new Point(r.X + side, r.Y + top), sx, sy, shown);
                    continue;
                }
                Label caption = CaptionOf(item);
                if (item is LayoutControlItem lci && lci.Control != null && !(item is SimpleLabelItem))
                {
                    var c = lci.Control;
                    if (c.Parent != this) Controls.Add(c);
                    c.Visible = shown;
                    var inner = new Rectangle(r.X + item.Padding.Left, r.Y + item.Padding.Top, Math.Max(1, r.Width - item.Padding.Width), Math.Max(1, r.Height - item.Padding.Height));
                    bool hasText = item.TextVisible && item.Text.Length > 0;
                    if (hasText)
                    {
                        // Each caption's width comes from its own TextSize or its own measured
                        // text. Captions are never aligned with each other here, whatever
                        // TextAlignMode says. DevExpress can align caption widths across a group
                        // or across the whole control.
                        int tw = item.TextSize.Width > 0 ? item.TextSize.Width : TextRenderer.MeasureText(item.Text, caption.Font).Width;
                        // Only Top puts the caption above the control. Every other value,
                        // including Right and Bottom, puts it on the left. DevExpress places it on
                        // the side named.
                        if (item.TextLocation == Locations.Top)
                        {
                            int th = Math.Max(caption.Font.Height, item.TextSize.Height);
                            caption.Bounds = new Rectangle(inner.X, inner.Y, inner.Width, th);
                            inner = new Rectangle(inner.X, inner.Y + th + 2, inner.Width, Math.Max(1, inner.Height - th - 2));
                        }
                        else
                        {
                            caption.Bounds = new Rectangle(inner.X, inner.Y, tw, Math.Min(inner.Height, Math.Max(caption.Font.Height + 4, c.Height)));
                            int dist = item.TextToControlDistance;
                            inner = new Rectangle(inner.X + tw + dist, inner.Y, Math.Max(1, inner.Width - tw - dist), inner.Height);
                        }
                    }
                    caption.Visible = shown && hasText;
                    c.Bounds = inner;
                }
                else if (item is SimpleLabelItem)
                {
                    caption.Bounds = r;
                    caption.Visible = shown && item.TextVisible;
                }
                else
                {
                    caption.Visible = false;
                    if (shown && item is SimpleSeparator) painted.Add(new KeyValuePair<BaseLayoutItem, Rectangle>(item, r));
                }
            }
        }
        private Label CaptionOf(BaseLayoutItem item)
        {
            Label l;
            if (!captions.TryGetValue(item, out l))
            {
                l = new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true, Visible = false };
                captions[item] = l;
                Controls.Add(l);
            }
            l.Text = item.Text;
            l.Font = item.AppearanceItemCaption.HasFont ? item.AppearanceItemCaption.Font : Font;
            if (!item.AppearanceItemCaption.ForeColor.IsEmpty) l.ForeColor = item.AppearanceItemCaption.ForeColor;
            return l;
        }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var kv in painted)
            {
                var r = kv.Value;
                if (kv.Key is SimpleSeparator)
                {
                    if (r.Width >= r.Height) e.Graphics.DrawLine(SystemPens.ControlDark, r.X, r.Y + r.Height / 2, r.Right, r.Y + r.Height / 2);
                    else e.Graphics.DrawLine(SystemPens.ControlDark, r.X + r.Width / 2, r.Y, r.X + r.Width / 2, r.Bottom);
                    continue;
                }
                var g = (LayoutControlGroup)kv.Key;
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1);
                if (g.TextVisible)
                {
                    var cap = new Rectangle(r.X, r.Y, r.Width, Font.Height + 6);
                    e.Graphics.FillRectangle(SystemBrushes.ControlLight, cap);
                    TextRenderer.DrawText(e.Graphics, g.Text, g.AppearanceItemCaption.HasFont ? g.AppearanceItemCaption.Font : Font, cap, ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                }
            }
        }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); RequestLayout(); }
        /// <summary>Mono's ContainerControl offers every key to the menus' shortcuts first, and each casts the key's top-level window to a Form,
        /// as its menu key (an Alt+character no control took) does: in a PopupControlContainer's drop-down (Utilities > Ping) that window is a
        /// ToolStripDropDown, and the cast ended the program. No shortcut or menu of a form applies there, so such keys go no further.</summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData) { return !(TopLevelControl is ToolStripDropDown) && base.ProcessCmdKey(ref msg, keyData); }
        protected override bool ProcessDialogChar(char charCode) { return TopLevelControl is ToolStripDropDown || base.ProcessDialogChar(charCode); }
    }
}
