// Stand-in: DevExpress.XtraBars (bar manager, bars, items, popup menus), built on WinForms tool strips.
// Bars show as a MenuStrip (MainMenu), ToolStrips and a StatusStrip (StatusBar) on the manager's form; an item click
// raises ItemClick on the item and then on the manager.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    public enum BarCanDockStyle { None = 0, Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8, KeyTip = 16 }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class HighlightedLinkChangedEventArgs : EventArgs
    {
        public HighlightedLinkChangedEventArgs(BarItemLink link, BarItemLink prevLink) { Link = link; PrevLink = prevLink; }
        public BarItemLink Link { get; }
        public BarItemLink PrevLink { get; }
    }
    public delegate void HighlightedLinkChangedEventHandler(object sender, HighlightedLinkChangedEventArgs e);

    public class BarShortcut
    {
        public BarShortcut() : this(Keys.None) { }
        public BarShortcut(Keys key) { Key = key; }
        public BarShortcut(Keys key1, Keys key2) { Key = key1; SecondKey = key2; }
        public Keys Key { get; }
        public Keys SecondKey { get; }
        public bool IsExist { get { return Key != Keys.None; } }
        public static readonly BarShortcut Empty = new BarShortcut();
    }

    public class BarManagerCategory
    {
        public BarManagerCategory() { }
        public BarManagerCategory(string name) { Name = name; Guid = Guid.NewGuid(); }
        public BarManagerCategory(string name, Guid guid) { Name = name; Guid = guid; }
        public string Name { get; set; }
        public Guid Guid { get; set; }
        public string Caption { get { return Name; } }
    }

    public class OptionsBar
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool AllowRename { get; set; }
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawDragBorder { get; set; } = true;
        public bool DrawSizeGrip { get; set; }
        /// <summary>
        /// OptionsBar.MultiLine is only stored in this stub: a toolbar never wraps its items onto
        /// more lines, unlike DevExpress, where MultiLine does that.
        /// </summary>
        public bool MultiLine { get; set; }
        /// <summary>
        /// OptionsBar.UseWholeRow is only stored in this stub: the tool strip keeps its own width,
        /// unlike DevExpress, which stretches the bar across its whole dock row.
        /// </summary>
        public bool UseWholeRow { get; set; }
    }

    /// <summary>A link of an item on a bar or menu, as the designer persists it.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle) { UserDefine = userDefine; Item = item; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, bool beginGroup, BarItemPaintStyle paintStyle) : this(userDefine, item, paintStyle) { BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup) { UserDefine = userDefine; Item = item; Caption = caption; BeginGroup = beginGroup; }
        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
        public BarLinkUserDefines UserDefine { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class LinksInfo : Collection<LinkPersistInfo>
    {
        private readonly ILinksOwner owner;
        internal LinksInfo(ILinksOwner owner) { this.owner = owner; }
        public void AddRange(LinkPersistInfo[] infos) { foreach (var i in infos) Add(i); }
        protected override void InsertItem(int index, LinkPersistInfo item)
        {
            base.InsertItem(index, item);
            if (item.Item == null) return;
            var link = owner.ItemLinks.Add(item.Item, item.BeginGroup);
            if ((item.UserDefine & BarLinkUserDefines.PaintStyle) != 0) link.UserPaintStyle = item.PaintStyle;
            if ((item.UserDefine & BarLinkUserDefines.Caption) != 0) link.UserCaption = item.Caption;
        }
        protected override void ClearItems() { base.ClearItems(); owner.ItemLinks.Clear(); }
    }

    internal interface ILinksOwner
    {
        BarItemLinkCollection ItemLinks { get; }
        BarManager Manager { get; }
        void LinksChanged();
    }

    /// <summary>A shown instance of an item on one bar or menu.</summary>
    public class BarItemLink
    {
        internal BarItemLink(BarItem item, object owner) { Item = item; LinkedObject = owner; }
        public BarItem Item { get; }
        public object LinkedObject { get; }
        public Bar Bar { get { return LinkedObject as Bar; } }
        private bool beginGroup, visible = true;
        public bool BeginGroup { get { return beginGroup; } set { beginGroup = value; Changed(); } }
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
        public BarItemPaintStyle UserPaintStyle { get; set; }
        public BarItemPaintStyle PaintStyle { get { return UserPaintStyle != BarItemPaintStyle.Standard ? UserPaintStyle : Item.PaintStyle; } }
        public string UserCaption { get; set; }
        public string Caption { get { return string.IsNullOrEmpty(UserCaption) ? Item.Caption : UserCaption; } }
        public BarItemLinkAlignment Alignment { get; set; }
        public int Width { get; set; }
        /// <summary>
        /// Only Never hides a link in this stub, so an item set to OnlyInCustomizing still shows at
        /// run time. In DevExpress such an item appears only while the bars are being customized.
        /// </summary>
        public bool CanVisible { get { return visible && Item.Visibility != BarItemVisibility.Never; } }
        public Rectangle Bounds { get { return Shown?.Bounds ?? Rectangle.Empty; } }
        public Rectangle ScreenBounds { get { var s = Shown; return s?.Owner == null ? Rectangle.Empty : s.Owner.RectangleToScreen(s.Bounds); } }
        public BarManager Manager { get { return Item.Manager; } }
        public void Focus() { Shown?.Select(); }
        internal ToolStripItem Shown;
        internal ToolStripItem Separator;
        /// <summary>Where the link is drawn within its bar (read by reflection by the program).</summary>
        private DevExpress.XtraBars.ViewInfo.BarLinkViewInfo LinkViewInfo { get { return Shown == null ? null : new DevExpress.XtraBars.ViewInfo.BarLinkViewInfo(this, Shown.Bounds); } }
        private void Changed() { (LinkedObject as ILinksOwner)?.LinksChanged(); }
    }
    public class BarBaseButtonItemLink : BarItemLink { internal BarBaseButtonItemLink(BarItem item, object owner) : base(item, owner) { } }
    public class BarButtonItemLink : BarBaseButtonItemLink { internal BarButtonItemLink(BarItem item, object owner) : base(item, owner) { } }
    public class BarSubItemLink : BarItemLink
    {
        internal BarSubItemLink(BarItem item, object owner) : base(item, owner) { }
        public void CloseMenu() { (Shown as ToolStripDropDownItem)?.HideDropDown(); }
    }

    public class BarItemLinkCollection : CollectionBase, IEnumerable<BarItemLink>
    {
        private readonly ILinksOwner owner;
        internal BarItemLinkCollection(ILinksOwner owner) { this.owner = owner; }
        public BarItemLink this[int index] { get { return (BarItemLink)List[index]; } }
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var link = item.CreateLink(owner);
            link.BeginGroup = beginGroup;
            List.Add(link);
            return link;
        }
        public BarItemLink Insert(int index, BarItem item) { var link = item.CreateLink(owner); List.Insert(index, link); return link; }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItemLink link) { List.Remove(link); }
        public void Remove(BarItem item) { for (int i = Count - 1; i >= 0; i--) if (this[i].Item == item) RemoveAt(i); }
        public bool Contains(BarItem item) { foreach (BarItemLink l in List) if (l.Item == item) return true; return false; }
        protected override void OnInsertComplete(int index, object value) { ((BarItemLink)value).Item.Links.Add((BarItemLink)value); owner.LinksChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((BarItemLink)value).Item.Links.Remove((BarItemLink)value); owner.LinksChanged(); }
        protected override void OnClear() { foreach (BarItemLink l in List) l.Item.Links.Remove(l); }
        protected override void OnClearComplete() { owner.LinksChanged(); }
        IEnumerator<BarItemLink> IEnumerable<BarItemLink>.GetEnumerator() { foreach (BarItemLink l in List) yield return l; }
    }

    /// <summary>Base of bar items: caption, glyph, hint, state; each link is shown as a ToolStripItem kept in step with it.</summary>
    [DefaultEvent("ItemClick")]
    public class BarItem : Component
    {
        private string caption = "", hint = "";
        private Image glyph, largeGlyph;
        private bool enabled = true;
        private BarItemVisibility visibility;
        private BarManager manager;
        public BarItem() { }
        public string Name { get; set; } = "";
        public int Id { get; set; } = -1;
        public string Caption { get { return caption; } set { caption = value ?? ""; Refresh(); } }
        public string Hint { get { return hint; } set { hint = value ?? ""; Refresh(); } }
        public string Description { get; set; }
        public Image Glyph { get { return glyph; } set { glyph = value; Refresh(); } }
        public Image LargeGlyph { get { return largeGlyph; } set { largeGlyph = value; Refresh(); } }
        /// <summary>
        /// ImageIndex is stored but never drawn in this stub; BarManager.Images is a plain object
        /// that nothing reads. An item shows only its Glyph or LargeGlyph, whereas DevExpress takes
        /// the image at ImageIndex from the manager's image collection.
        /// </summary>
        public int ImageIndex { get; set; } = -1;
        public bool Enabled { get { return enabled; } set { enabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get { return visibility; } set { visibility = value; Refresh(); } }
        public object Tag { get; set; }
        public Guid CategoryGuid { get; set; }
        public BarManagerCategory Category { get { if (manager != null) foreach (var c in manager.Categories) if (c.Guid == CategoryGuid) return c; return null; } set { CategoryGuid = value?.Guid ?? Guid.Empty; } }
        public BarShortcut ItemShortcut { get; set; } = BarShortcut.Empty;
        public BarItemPaintStyle PaintStyle { get { return paintStyle; } set { paintStyle = value; Refresh(); } }
        private BarItemPaintStyle paintStyle;
        public DevExpress.XtraEditors.Controls.BorderStyles Border { get; set; }
        public BarItemLinkAlignment Alignment { get; set; }
        /// <summary>
        /// SuperTip is only stored in this stub: hovering shows the Hint, or the caption of an
        /// image-only button, as a plain tool tip, never the rich DevExpress super tool tip.
        /// </summary>
        public SuperToolTip SuperTip { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool CausesValidation { get; set; }
        public int Width { get; set; }
        public List<BarItemLink> Links { get; } = new List<BarItemLink>();
        public BarManager Manager
        {
            get { return manager; }
            set { if (manager == value) return; manager?.Items.Remove(this); manager = value; if (value != null && !value.Items.Contains(this)) value.Items.Add(this); }
        }
        internal void SetManager(BarManager m) { manager = m; }
        public event ItemClickEventHandler ItemClick;
        public void PerformClick() { PerformClick(Links.Count > 0 ? Links[0] : null); }
        internal virtual void PerformClick(BarItemLink link)
        {
            var e = new ItemClickEventArgs(this, link);
            ItemClick?.Invoke(this, e);
            manager?.RaiseItemClick(e);
        }
        internal virtual BarItemLink CreateLink(object owner) { return new BarItemLink(this, owner); }

        /// <summary>Makes the ToolStripItem showing one link (on a toolbar or in a menu).</summary>
        internal virtual ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            var t = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            t.Click += (s, e) => PerformClick(link);
            return t;
        }
        /// <summary>Copies the item's state onto the ToolStripItem of a link.</summary>
        internal virtual void UpdateToolStripItem(BarItemLink link, ToolStripItem t, bool inMenu)
        {
            Image image = glyph ?? largeGlyph;
            t.Text = link.Caption;
            t.Image = image;
            t.Enabled = enabled;
            t.Available = link.CanVisible;
            t.Alignment = Alignment == BarItemLinkAlignment.Right || link.Alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            var ps = link.PaintStyle;
            if (inMenu) t.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
            else if (image == null || ps == BarItemPaintStyle.Caption || ps == BarItemPaintStyle.CaptionGlyph) t.DisplayStyle = image == null || ps == BarItemPaintStyle.Caption ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText;
            else t.DisplayStyle = ToolStripItemDisplayStyle.Image;
            // The hint shows as the tool tip; an image-only button shows its caption instead.
            t.ToolTipText = !string.IsNullOrEmpty(hint) ? hint : t.DisplayStyle == ToolStripItemDisplayStyle.Image ? link.Caption : "";
            // ItemShortcut takes effect in this stub only when a link is shown as a menu item, and
            // SecondKey is ignored. An item on a toolbar, or in a sub-menu that has not been
            // opened yet (its menu items are made when it opens), has no working shortcut.
            // DevExpress handles an item's shortcut through the manager wherever its links are
            // shown.
            if (t is ToolStripMenuItem mi && ItemShortcut != null && ItemShortcut.IsExist) { try { mi.ShortcutKeys = ItemShortcut.Key; } catch (InvalidEnumArgumentException) { } }
        }
        public void Refresh()
        {
            foreach (var link in Links)
                if (link.Shown != null) { UpdateToolStripItem(link, link.Shown, link.Shown.Owner is ToolStripDropDown); if (link.Separator != null) link.Separator.Available = link.CanVisible; }
        }
        public override string ToString() { return caption; }
    }

    public class BarBaseButtonItem : BarItem
    {
        private bool down;
        public bool Down { get { return down; } set { if (down == value) return; down = value; Refresh(); } }
        public bool AllowAllUp { get; set; }
        public int GroupIndex { get; set; }
        internal bool IsCheckStyle { get { return this is BarButtonItem b && (b.ButtonStyle == BarButtonStyle.Check || b.ButtonStyle == BarButtonStyle.CheckDropDown); } }
        internal override void PerformClick(BarItemLink link)
        {
            if (IsCheckStyle) Down = !down || (GroupIndex != 0 && !AllowAllUp);
            base.PerformClick(link);
        }
        internal override BarItemLink CreateLink(object owner) { return new BarButtonItemLink(this, owner); }
        internal override void UpdateToolStripItem(BarItemLink link, ToolStripItem t, bool inMenu)
        {
            base.UpdateToolStripItem(link, t, inMenu);
            if (t is ToolStripButton b) b.Checked = down;
            if (t is ToolStripMenuItem m) m.Checked = down;
        }
    }

    public class BarButtonItem : BarBaseButtonItem
    {
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; Manager = manager; }
        public BarButtonItem(BarManager manager, string caption, int imageIndex) : this(manager, caption) { ImageIndex = imageIndex; }
        public BarButtonStyle ButtonStyle { get; set; }
        public object DropDownControl { get; set; }
        public bool ActAsDropDown { get; set; }
        /// <summary>A drop-down button opens its DropDownControl (a popup menu or popup container) under the link.</summary>
        internal override void PerformClick(BarItemLink link)
        {
            if (ButtonStyle == BarButtonStyle.DropDown && ActAsDropDown && DropDownControl != null) { OpenDropDown(link); return; }
            base.PerformClick(link);
        }
        internal void OpenDropDown(BarItemLink link)
        {
            var r = link?.ScreenBounds ?? Rectangle.Empty;
            var p = r.IsEmpty ? Control.MousePosition : new Point(r.Left, r.Bottom);
            if (DropDownControl is PopupMenu pm) pm.ShowPopup(p);
            else if (DropDownControl is PopupControlContainer pc) { pc.Activator = link; pc.ShowPopup(p); }
        }
        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            if (ButtonStyle != BarButtonStyle.DropDown || inMenu) return base.CreateToolStripItem(link, inMenu);
            var t = new ToolStripSplitButton();
            t.ButtonClick += (s, e) => PerformClick(link);
            t.DropDownOpening += (s, e) => { t.HideDropDown(); OpenDropDown(link); };
            t.DropDownItems.Add(new ToolStripMenuItem());
            return t;
        }
    }

    /// <summary>
    /// In this stub a large button draws exactly like a BarButtonItem, using Glyph first and
    /// LargeGlyph only when Glyph is null. DevExpress draws a BarLargeButtonItem with its large
    /// glyph.
    /// </summary>
    public class BarLargeButtonItem : BarButtonItem { }

    public class BarStaticItem : BarItem
    {
        public StringAlignment TextAlignment { get; set; } = StringAlignment.Near;
        public BarStaticItemSize AutoSize { get; set; } = BarStaticItemSize.Content;
        public int LeftIndent { get; set; }
        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            var t = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripLabel();
            t.Click += (s, e) => PerformClick(link);
            return t;
        }
        internal override void UpdateToolStripItem(BarItemLink link, ToolStripItem t, bool inMenu)
        {
            base.UpdateToolStripItem(link, t, inMenu);
            t.DisplayStyle = Glyph != null ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Text;
            if (t is ToolStripStatusLabel sl) sl.Spring = AutoSize == BarStaticItemSize.Spring;
            if (Width > 0 && AutoSize == BarStaticItemSize.None) { t.AutoSize = false; t.Width = Width; }
        }
    }
    public enum BarStaticItemSize { None, Content, Spring }

    public class BarLinkContainerItem : BarItem, ILinksOwner
    {
        public BarLinkContainerItem() { ItemLinks = new BarItemLinkCollection(this); LinksPersistInfo = new LinksInfo(this); }
        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; }
        BarManager ILinksOwner.Manager { get { return Manager; } }
        public void LinksChanged() { }
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
        public void ForceLinkCreate() { }
    }

    /// <summary>A sub-menu: its links are rebuilt each time it opens, so links added by code show.</summary>
    public class BarSubItem : BarLinkContainerItem
    {
        public BarSubItem() { }
        public BarSubItem(BarManager manager, string caption) { Caption = caption; Manager = manager; }
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        internal override BarItemLink CreateLink(object owner) { return new BarSubItemLink(this, owner); }
        internal override ToolStripItem CreateToolStripItem(BarItemLink link, bool inMenu)
        {
            ToolStripDropDownItem t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            t.DropDownItems.Add(new ToolStripMenuItem());
            t.DropDownOpening += (s, e) => { Popup?.Invoke(this, EventArgs.Empty); BarManager.FillMenu(t.DropDownItems, ItemLinks); };
            t.DropDownClosed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty);
            return t;
        }
        internal override void PerformClick(BarItemLink link) { }
    }

    public class BarsCollection : CollectionBase, IEnumerable<Bar>
    {
        private readonly BarManager manager;
        internal BarsCollection(BarManager manager) { this.manager = manager; }
        public Bar this[int index] { get { return (Bar)List[index]; } }
        public Bar this[string barName] { get { foreach (Bar b in List) if (b.BarName == barName) return b; return null; } }
        public int Add(Bar bar) { return List.Add(bar); }
        public void AddRange(Bar[] bars) { foreach (var b in bars) List.Add(b); }
        public void Remove(Bar bar) { List.Remove(bar); }
        public bool Contains(Bar bar) { return List.Contains(bar); }
        protected override void OnInsertComplete(int index, object value) { ((Bar)value).SetManager(manager); manager.BuildLater(); }
        protected override void OnRemoveComplete(int index, object value) { ((Bar)value).Remove(); }
        IEnumerator<Bar> IEnumerable<Bar>.GetEnumerator() { foreach (Bar b in List) yield return b; }
    }

    public class BarItems : CollectionBase, IEnumerable<BarItem>
    {
        private readonly BarManager manager;
        internal BarItems(BarManager manager) { this.manager = manager; }
        public BarItem this[int index] { get { return (BarItem)List[index]; } }
        public BarItem this[string name] { get { foreach (BarItem i in List) if (i.Name == name) return i; return null; } }
        public int Add(BarItem item) { return List.Contains(item) ? List.IndexOf(item) : List.Add(item); }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItem item) { List.Remove(item); }
        public bool Contains(BarItem item) { return List.Contains(item); }
        protected override void OnInsertComplete(int index, object value) { var item = (BarItem)value; item.SetManager(manager); if (item.Id < 0) item.Id = manager.GetNewItemId(); }
        IEnumerator<BarItem> IEnumerable<BarItem>.GetEnumerator() { foreach (BarItem i in List) yield return i; }
    }

    public class BarManagerCategoryCollection : Collection<BarManagerCategory>
    {
        public void AddRange(BarManagerCategory[] categories) { foreach (var c in categories) Add(c); }
        public BarManagerCategory this[string name] { get { foreach (var c in this) if (c.Name == name) return c; return null; } }
    }

    public class BarDockControlsCollection : Collection<BarDockControl>
    {
        private readonly BarManager manager;
        internal BarDockControlsCollection(BarManager manager) { this.manager = manager; }
        protected override void InsertItem(int index, BarDockControl item) { base.InsertItem(index, item); item.Manager = manager; }
    }

    /// <summary>A strip of tool strips docked to one side of the form (or standalone in a dialog).</summary>
    public class BarDockControl : Control
    {
        public BarDockControl() { SetStyle(ControlStyles.Selectable, false); TabStop = false; }
        public BarManager Manager { get; set; }
        
        /// <summary>Fits its height (or width) to the strips it holds (a window is never under 1 pixel).</summary>
        internal void Fit()
        {
            int extent = 0;
            bool horizontal = !(Dock == DockStyle.Left || Dock == DockStyle.Right);
            foreach (Control c in Controls) if (c.Visible) extent += horizontal ? c.Height : c.Width;
            if ((horizontal && (Dock == DockStyle.Fill || Dock == DockStyle.None)) || Math.Max(horizontal ? Height : Width, 1) == Math.Max(extent, 1)) return;
            if (horizontal) Height = extent;
            else Width = extent;
        }
        /// <summary>Mono's X11 driver can report a size it was given earlier after a newer one: fit again once it has.</summary>
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (IsHandleCreated) BeginInvoke(new Action(Fit)); }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); e.Control.SizeChanged += (s, a) => Fit(); e.Control.VisibleChanged += (s, a) => Fit(); Fit(); }
        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); Fit(); }
    }

    public class StandaloneBarDockControl : BarDockControl
    {
        public StandaloneBarDockControl() { AutoSize = false; }
        public new bool AutoSize { get; set; }
    }

    /// <summary>A toolbar, main menu or status bar, shown as the matching tool strip.</summary>
    public class Bar : ILinksOwner
    {
        private BarManager manager;
        private bool visible = true;
        private BarDockStyle dockStyle = BarDockStyle.Top;
        public Bar() { ItemLinks = new BarItemLinkCollection(this); LinksPersistInfo = new LinksInfo(this); }
        public Bar(BarManager manager) : this() { manager?.Bars.Add(this); }
        public Bar(BarManager manager, string name) : this(manager) { BarName = name; Text = name; }
        public string BarName { get; set; } = "";
        public string Text { get; set; } = "";
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get { return dockStyle; } set { dockStyle = value; manager?.BuildLater(); } }
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public int Offset { get; set; }
        public object Tag { get; set; }
        public StandaloneBarDockControl StandaloneBarDockControl { get; set; }
        public OptionsBar OptionsBar { get; } = new OptionsBar();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; }
        public BarManager Manager { get { return manager; } }
        public bool Visible { get { return visible; } set { visible = value; if (Strip != null) Strip.Visible = value; } }
        internal ToolStrip Strip;
        internal void SetManager(BarManager m) { manager = m; }
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
        public void LinksChanged() { if (Strip != null) BarManager.FillStrip(Strip, ItemLinks, Strip is MenuStrip); }
        internal void Remove() { Strip?.Parent?.Controls.Remove(Strip); Strip?.Dispose(); Strip = null; }
        public override string ToString() { return BarName; }
    }

    /// <summary>Owns the bars and items of a form and shows the bars as tool strips on it.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        private Control form;
        private Bar mainMenu, statusBar;
        private int initCount, maxItemId;
        private bool built;
        private BarItemLink highlighted;
        public BarManager() { Bars = new BarsCollection(this); Items = new BarItems(this); DockControls = new BarDockControlsCollection(this); }
        public BarManager(IContainer container) : this() { container?.Add(this); }
        public BarsCollection Bars { get; }
        public BarItems Items { get; }
        public BarDockControlsCollection DockControls { get; }
        public BarManagerCategoryCollection Categories { get; } = new BarManagerCategoryCollection();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public object Images { get; set; }
        public object LargeImages { get; set; }
        /// <summary>
        /// The customization switches are only stored in this stub. It offers no customization
        /// dialog, quick-customization button or toolbar list, all of which DevExpress provides
        /// when they are enabled.
        /// </summary>
        public bool AllowCustomization { get; set; } = true;
        public bool AllowMoveBarOnToolbar { get; set; } = true;
        public bool AllowQuickCustomization { get; set; } = true;
        public bool AllowShowToolbarsPopup { get; set; } = true;
        /// <summary>
        /// ToolTipController is never used in this stub: tool tips are the standard ToolStrip ones.
        /// </summary>
        public ToolTipController ToolTipController { get; set; }
        public int MaxItemId { get { return maxItemId; } set { maxItemId = value; } }
        internal int GetNewItemId() { return maxItemId++; }
        public Control Form { get { return form; } set { form = value; BuildLater(); } }
        public Bar MainMenu { get { return mainMenu; } set { mainMenu = value; BuildLater(); } }
        public Bar StatusBar { get { return statusBar; } set { statusBar = value; BuildLater(); } }
        public event ItemClickEventHandler ItemClick;
        public event HighlightedLinkChangedEventHandler HighlightedLinkChanged;
        internal void RaiseItemClick(ItemClickEventArgs e) { ItemClick?.Invoke(this, e); }
        internal void RaiseHighlighted(BarItemLink link)
        {
            if (link == highlighted) return;
            var prev = highlighted;
            highlighted = link;
            // Moving into a sub-menu's own links does not leave that sub-menu (its link is not the one highlighted before).
            if (link != null && prev != null && link.LinkedObject == prev.Item) prev = null;
            HighlightedLinkChanged?.Invoke(this, new HighlightedLinkChangedEventArgs(link, prev));
        }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; BuildLater(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { EndInit(); }
        public void ForceInitialize() { Build(); }
        public void ForceLinkCreate() { Build(); }
        public void CloseMenus() { foreach (Bar b in Bars) if (b.Strip != null) foreach (ToolStripItem i in b.Strip.Items) (i as ToolStripDropDownItem)?.HideDropDown(); }
        public void SetPopupContextMenu(Control control, PopupMenu menu)
        {
            contextMenus[control] = menu;
            control.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right && contextMenus.TryGetValue(control, out var m) && m != null) m.ShowPopup(control.PointToScreen(e.Location)); };
        }
        private readonly Dictionary<Control, PopupMenu> contextMenus = new Dictionary<Control, PopupMenu>();

        internal void BuildLater()
        {
            if (initCount > 0 || form == null) return;
            Build();
        }
        /// <summary>Places every bar's strip in its dock control (made on the form when the designer gave none).</summary>
        private void Build()
        {
            if (form == null) return;
            built = true;
            var bars = new List<Bar>();
            foreach (Bar b in Bars) bars.Add(b);
            bars.Sort((a, b) => a.DockRow != b.DockRow ? b.DockRow.CompareTo(a.DockRow) : b.DockCol.CompareTo(a.DockCol));
            foreach (var bar in bars)
            {
                if (bar.Strip == null)
                {
                    bar.Strip = bar == mainMenu ? new MenuStrip() : bar == statusBar ? (ToolStrip)new StatusStrip { SizingGrip = bar.OptionsBar.DrawSizeGrip } : new ToolStrip { GripStyle = bar.OptionsBar.DrawDragBorder ? ToolStripGripStyle.Visible : ToolStripGripStyle.Hidden };
                    bar.Strip.Text = bar.Text;
                    bar.Strip.Visible = bar.Visible;
                    bar.Strip.ImageScalingSize = new Size(16, 16);
                }
                FillStrip(bar.Strip, bar.ItemLinks, bar == mainMenu);
                Control host = HostOf(bar);
                if (host != null && bar.Strip.Parent != host)
                {
                    bar.Strip.Dock = bar.DockStyle == BarDockStyle.Bottom || bar == statusBar ? DockStyle.Bottom : bar.DockStyle == BarDockStyle.Left ? DockStyle.Left : bar.DockStyle == BarDockStyle.Right ? DockStyle.Right : DockStyle.Top;
                    host.Controls.Add(bar.Strip);
                }
            }
            if (mainMenu?.Strip is MenuStrip ms && form is Form f && f.MainMenuStrip == null) f.MainMenuStrip = ms;
        }
        private Control HostOf(Bar bar)
        {
            if (bar.DockStyle == BarDockStyle.Standalone) return bar.StandaloneBarDockControl;
            // A bar with DockStyle None has no host, so its strip is filled but never placed on
            // the form, and FloatLocation and FloatSize are ignored. In DevExpress such a bar
            // floats in its own window.
            if (bar.DockStyle == BarDockStyle.None) return null;
            DockStyle side = bar == statusBar || bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : bar.DockStyle == BarDockStyle.Left ? DockStyle.Left : bar.DockStyle == BarDockStyle.Right ? DockStyle.Right : DockStyle.Top;
            foreach (var dc in DockControls) if (!(dc is StandaloneBarDockControl) && dc.Dock == side) { if (dc.Parent == null) form.Controls.Add(dc); return dc; }
            var made = new BarDockControl { Dock = side, Manager = this };
            DockControls.Add(made);
            form.Controls.Add(made);
            return made;
        }

        /// <summary>Fills a toolbar or menu bar with the ToolStripItems of the links.</summary>
        internal static void FillStrip(ToolStrip strip, BarItemLinkCollection links, bool inMenuBar)
        {
            strip.SuspendLayout();
            strip.Items.Clear();
            foreach (BarItemLink link in links)
            {
                link.Separator = null;
                if (link.BeginGroup && strip.Items.Count > 0) { var sep = new ToolStripSeparator { Available = link.CanVisible }; strip.Items.Add(sep); link.Separator = sep; }
                var t = link.Item.CreateToolStripItem(link, false);
                if (inMenuBar && t is ToolStripButton) { t.Dispose(); t = link.Item.CreateToolStripItem(link, true); }
                if (inMenuBar && t is ToolStripDropDownButton) { t.Dispose(); t = link.Item.CreateToolStripItem(link, true); }
                if (strip is StatusStrip && t is ToolStripLabel && !(t is ToolStripStatusLabel)) { t.Dispose(); t = new ToolStripStatusLabel(); var l = link; t.Click += (s, e) => l.Item.PerformClick(l); }
                link.Shown = t;
                var hl = link;
                t.MouseEnter += (s, e) => hl.Item.Manager?.RaiseHighlighted(hl);
                link.Item.UpdateToolStripItem(link, t, false);
                if (inMenuBar) t.DisplayStyle = t.Image != null && string.IsNullOrEmpty(t.Text) ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
                strip.Items.Add(t);
            }
            strip.ResumeLayout();
        }
        /// <summary>Fills a drop-down menu with the ToolStripItems of the links.</summary>
        internal static void FillMenu(ToolStripItemCollection items, BarItemLinkCollection links)
        {
            items.Clear();
            foreach (BarItemLink link in links)
            {
                link.Separator = null;
                if (link.BeginGroup && items.Count > 0) { var sep = new ToolStripSeparator { Available = link.CanVisible }; items.Add(sep); link.Separator = sep; }
                var t = link.Item.CreateToolStripItem(link, true);
                link.Shown = t;
                var hl = link;
                t.MouseEnter += (s, e) => hl.Item.Manager?.RaiseHighlighted(hl);
                items.Add(t);
                link.Item.UpdateToolStripItem(link, t, true);
            }
            if (items.Count == 0) items.Add(new ToolStripMenuItem { Enabled = false });
        }
    }

    /// <summary>A context menu of bar items, shown as a ContextMenuStrip.</summary>
    public class PopupMenu : Component, ILinksOwner, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        private readonly ContextMenuStrip strip = new ContextMenuStrip();
        private BarManager manager;
        public PopupMenu() { ItemLinks = new BarItemLinkCollection(this); LinksPersistInfo = new LinksInfo(this); strip.Closed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty); }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }
        public PopupMenu(BarManager manager) : this() { Manager = manager; }
        public string Name { get; set; } = "";
        public BarManager Manager { get { return manager; } set { manager = value; } }
        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; }
        /// <summary>
        /// ShowCaption is only stored in this stub: the context menu never shows a caption header,
        /// unlike a DevExpress popup menu, which does when ShowCaption is true.
        /// </summary>
        public bool ShowCaption { get; set; }
        public bool Visible { get { return strip.Visible; } }
        public object Tag { get; set; }
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public event CancelEventHandler BeforePopup;
        public void LinksChanged() { }
        public BarItemLink AddItem(BarItem item) { return ItemLinks.Add(item); }
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() { ItemLinks.Clear(); }
        public void ShowPopup(Point screenPoint)
        {
            var e = new CancelEventArgs();
            BeforePopup?.Invoke(this, e);
            if (e.Cancel) return;
            Popup?.Invoke(this, EventArgs.Empty);
            BarManager.FillMenu(strip.Items, ItemLinks);
            strip.Show(screenPoint);
        }
        public void ShowPopup(BarManager manager, Point screenPoint) { if (manager != null) Manager = manager; ShowPopup(screenPoint); }
        public void HidePopup() { strip.Close(); }
        protected override void Dispose(bool disposing) { if (disposing) strip.Dispose(); base.Dispose(disposing); }
    }

    /// <summary>A panel of controls that drops down under a bar button (hidden until ShowPopup).</summary>
    public class PopupControlContainer : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        private ToolStripDropDown dropDown;
        private ToolStripControlHost host;
        public PopupControlContainer() { Visible = false; }
        public PopupControlContainer(IContainer container) : this() { container?.Add(this); }
        public bool FireScrollEventOnMouseWheel { get; set; }
        public BarManager Manager { get; set; }
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public bool ShowCloseButton { get; set; }
        public new DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public object Activator { get; set; }
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public void ShowPopup(Point screenPoint)
        {
            if (dropDown == null)
            {
                dropDown = new ToolStripDropDown { AutoClose = CloseOnOuterMouseClick, Padding = System.Windows.Forms.Padding.Empty };
                dropDown.Closed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty);
            }
            // Each popup gives the panel a new parent before Popup: a frame holding the panel and a close button under it
            // (shown with ShowCloseButton), its second control, beside which the alerts popup puts its own button.
            // The frame of the popup before, with what the code added to it, goes with its host.
            var old = host;
            var frame = new Panel();
            frame.Controls.Add(this);
            var close = new Button { Text = "X", Size = new Size(22, 23), Visible = ShowCloseButton };
            close.Click += (s, e) => HidePopup();
            frame.Controls.Add(close);
            dropDown.Items.Clear();
            old?.Dispose();
            // The designer's place on the form means nothing in the drop-down: the panel fills it.
            Location = Point.Empty;
            // Mono centres the hosted control in the host's old bounds when it is resized: the frame is kept at the top left.
            host = new ToolStripControlHost(frame) { AutoSize = false, Margin = System.Windows.Forms.Padding.Empty, Padding = System.Windows.Forms.Padding.Empty, ControlAlign = ContentAlignment.TopLeft };
            dropDown.Items.Add(host);
            Visible = true;
            Popup?.Invoke(this, EventArgs.Empty);
            close.Location = new Point(0, Height);   // under the panel as the Popup handler sized it
            host.Size = frame.Size = new Size(Width, ShowCloseButton ? close.Bottom : Height);
            dropDown.Show(screenPoint);
        }
        public void ShowPopup(BarManager manager, Point screenPoint) { if (manager != null) Manager = manager; ShowPopup(screenPoint); }
        public void HidePopup() { dropDown?.Close(); }
    }
}

namespace DevExpress.XtraBars.ViewInfo
{
    public class BarLinkViewInfo
    {
        internal BarLinkViewInfo(BarItemLink link, System.Drawing.Rectangle bounds) { Link = link; Bounds = bounds; }
        public BarItemLink Link { get; }
        public System.Drawing.Rectangle Bounds { get; }
    }
}
