// Stand-in: DevExpress.XtraGrid (GridControl, GridView, GridColumn), built on a WinForms DataGridView.
// Shows the data source's rows and the view's columns; row handles are the displayed row indexes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Data;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid
{
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }

    public class GridLevelNode
    {
        public string RelationName { get; set; }
        public List<GridLevelNode> Nodes { get; } = new List<GridLevelNode>();
    }

    public class ViewRepositoryCollection : Collection<BaseView>
    {
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
    }

    public class ControlNavigatorButtons
    {
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
        public NavigatorButton CancelEdit { get; } = new NavigatorButton();
        public readonly NavigatorButton First = new NavigatorButton(), Last = new NavigatorButton(), Next = new NavigatorButton(), NextPage = new NavigatorButton(), Prev = new NavigatorButton(), PrevPage = new NavigatorButton();
    }
    public class NavigatorButton { public bool Visible { get; set; } = true; public bool Enabled { get; set; } = true; public string Hint { get; set; } }
    public class ControlNavigator { public ControlNavigatorButtons Buttons { get; } = new ControlNavigatorButtons(); public bool Visible { get; set; } public string TextStringFormat { get; set; } = "Record {0} of {1}"; }

    /// <summary>Hosts a DataGridView that shows MainView's columns over the data source.</summary>
    public class GridControl : UserControl, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;
        public const int NewItemRowHandle = int.MinValue + 1;
        public const int AutoFilterRowHandle = int.MinValue + 2;
        internal readonly DataGridView Grid;
        private BaseView mainView;
        private object dataSource;
        private string dataMember = "";
        private int initCount;

        public GridControl()
        {
            Grid = new GridDataView { Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false, RowHeadersWidth = 24, SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, BackgroundColor = SystemColors.Window, BorderStyle = System.Windows.Forms.BorderStyle.None };
            Controls.Add(Grid);
            Grid.Click += (s, e) => OnClick(e);
            Grid.DoubleClick += (s, e) => OnDoubleClick(e);
            Grid.MouseDown += (s, e) => OnMouseDown(e);
            Grid.MouseUp += (s, e) => OnMouseUp(e);
            Grid.MouseMove += (s, e) => OnMouseMove(e);
            Grid.KeyDown += (s, e) => { OnKeyDown(e); (mainView as ColumnView)?.RaiseKeyDown(e); };
            Grid.KeyUp += (s, e) => OnKeyUp(e);
            Grid.KeyPress += (s, e) => OnKeyPress(e);
            Grid.DragEnter += (s, e) => OnDragEnter(e);
            Grid.DragDrop += (s, e) => OnDragDrop(e);
            Grid.DragOver += (s, e) => OnDragOver(e);
            MainView = new GridView();
        }
        /// <summary>The parent's, as DevExpress's grid takes it: a UserControl asked before its form is built would make its own, apart from the fields bound beside it.</summary>
        public override BindingContext BindingContext { get { return Parent?.BindingContext; } set { base.BindingContext = value; } }
        /// <summary>Put into a form whose context is made, the rows are bound to it (Mono's DataGridView binds them only when that context is made, or on showing).</summary>
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); if (BindingContext != null) Rebind(); }
        public BaseView MainView
        {
            get { return mainView; }
            set { if (mainView != null) mainView.Detach(); mainView = value; if (value != null) { if (!Views.Contains(value)) Views.Add(value); value.Attach(this); } }
        }
        public ViewRepositoryCollection ViewCollection { get; } = new ViewRepositoryCollection();
        public ViewRepositoryCollection Views { get { return ViewCollection; } }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        /// <summary>
        /// Only kept in this stub; nothing reads its nodes, so no detail views appear. DevExpress
        /// builds master-detail levels from the nodes of LevelTree.
        /// </summary>
        public GridLevelNode LevelTree { get; } = new GridLevelNode();
        /// <summary>
        /// Only stored in this stub; no navigator bar is drawn. In DevExpress, setting this to true
        /// shows the embedded navigator along the grid's bottom edge.
        /// </summary>
        public bool UseEmbeddedNavigator { get; set; }
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();
        public bool ShowOnlyPredefinedDetails { get; set; }
        public object MenuManager { get; set; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public ToolTipController ToolTipController { get; set; }
        public object DataSource { get { return dataSource; } set { dataSource = value; Rebind(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value ?? ""; Rebind(); } }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) Rebind(); }
        public void BeginUpdate() { initCount++; }
        public void EndUpdate() { EndInit(); }
        public void ForceInitialize() { Rebind(); }
        /// <summary>Re-reads the data source (lists without change notification need this after edits).</summary>
        public void RefreshDataSource()
        {
            var cm = CurrencyManager;
            if (cm != null) { int pos = cm.Position; cm.Refresh(); if (pos >= 0 && pos < cm.Count) cm.Position = pos; }
            Grid.Invalidate();
            (mainView as ColumnView)?.RaiseRowCountChanged();
        }
        internal CurrencyManager CurrencyManager
        {
            get { try { return dataSource == null || BindingContext == null ? null : (CurrencyManager)BindingContext[dataSource, dataMember]; } catch (ArgumentException) { return null; } }
        }
        internal void Rebind()
        {
            if (initCount > 0) return;
            (mainView as ColumnView)?.BuildColumns();
            Grid.DataSource = null;
            Grid.DataMember = dataMember;
            Grid.DataSource = dataSource;
            (mainView as ColumnView)?.AfterBind();
        }
        protected override void OnBindingContextChanged(EventArgs e) { base.OnBindingContextChanged(e); }

        private sealed class GridDataView : DataGridView
        {
            public GridDataView() { DoubleBuffered = true; }
            protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; }
            /// <summary>Enter and Tab close the view's in-place editor, posting its value, before the grid moves on; a value the column can't hold keeps it open.</summary>
            protected override bool ProcessDialogKey(Keys keyData)
            {
                var view = (Parent as GridControl)?.MainView as ColumnView;
                var key = keyData & Keys.KeyCode;
                if ((key == Keys.Enter || key == Keys.Tab) && view != null && view.IsEditing) { view.CloseEditor(); if (view.IsEditing) return true; }
                return base.ProcessDialogKey(keyData);
            }
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    using DevExpress.XtraGrid.Views.Base;

    public enum AutoFilterCondition { Default, Like, Equals, Contains, BeginsWith }
    public enum FixedStyle { None, Left, Right }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowMove { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public DefaultBoolean AllowGroup { get; set; }
        public DefaultBoolean AllowMerge { get; set; }
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool AllowMoveToCustomizationForm { get; set; } = true;
        public bool TabStop { get; set; } = true;
    }
    public class OptionsColumnFilter
    {
        public AutoFilterCondition AutoFilterCondition { get; set; }
        public bool AllowFilter { get; set; } = true;
    }

    /// <summary>A column of a view: field, caption, order, width, editor and appearance.</summary>
    public class GridColumn : Component
    {
        private string fieldName = "", caption = "";
        private bool visible;
        private int visibleIndex = -1, width = 75;
        private ColumnSortOrder sortOrder;
        private RepositoryItem columnEdit;
        public GridColumn() { }
        public string Name { get; set; } = "";
        public string FieldName { get { return fieldName; } set { fieldName = value ?? ""; Changed(); } }
        public string Caption { get { return caption; } set { caption = value ?? ""; Changed(); } }
        public string ToolTip { get; set; }
        public bool Visible { get { return visible; } set { visible = value; if (value && visibleIndex < 0) visibleIndex = View == null ? 0 : View.Columns.NextVisibleIndex(); if (!value) visibleIndex = -1; Changed(); } }
        public int VisibleIndex { get { return visibleIndex; } set { visibleIndex = value; visible = value >= 0; Changed(); } }
        public int Width { get { return width; } set { width = value; Changed(); } }
        public int MinWidth { get; set; } = 20;
        public int MaxWidth { get; set; }
        public int AbsoluteIndex { get { return View == null ? -1 : View.Columns.IndexOf(this); } }
        /// <summary>
        /// Only stored in this stub; setting it groups nothing. In DevExpress, a column whose
        /// GroupIndex is 0 or more groups the view's rows by that column.
        /// </summary>
        public int GroupIndex { get; set; } = -1;
        public int SortIndex { get; set; } = -1;
        public ColumnSortOrder SortOrder { get { return sortOrder; } set { sortOrder = value; View?.ApplySort(); } }
        public ColumnSortMode SortMode { get; set; }
        public RepositoryItem ColumnEdit { get { return columnEdit; } set { columnEdit = value; Changed(); } }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public FixedStyle Fixed { get; set; }
        public int ImageIndex { get; set; } = -1;
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public object Tag { get; set; }
        public Image Image { get; set; }
        public Type ColumnType { get; internal set; } = typeof(object);
        public ColumnView View { get; internal set; }
        public string GetTextCaption() { return string.IsNullOrEmpty(caption) ? fieldName : caption; }
        /// <summary>
        /// This stub calls the view's BestFitColumns, which resizes every column of the view.
        /// DevExpress's GridColumn.BestFit resizes only the column it is called on.
        /// </summary>
        public void BestFit() { View?.BestFitColumns(); }
        internal DataGridViewColumn GridColumnOf;
        private void Changed() { View?.ColumnChanged(this); }
        public override string ToString() { return GetTextCaption(); }
    }

    public class GridColumnCollection : CollectionBase, IEnumerable<GridColumn>
    {
        private readonly ColumnView view;
        public GridColumnCollection(ColumnView view) { this.view = view; }
        public GridColumn this[int index] { get { return (GridColumn)List[index]; } }
        public GridColumn this[string fieldName] { get { return ColumnByFieldName(fieldName); } }
        public GridColumn ColumnByFieldName(string fieldName) { foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c; return null; }
        public GridColumn Add() { var c = new GridColumn(); Add(c); return c; }
        public int Add(GridColumn column) { return List.Add(column); }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Caption = fieldName, Visible = true }; Add(c); return c; }
        public GridColumn AddVisible(string fieldName) { return AddField(fieldName); }
        public GridColumn AddVisible(string fieldName, string caption) { var c = AddField(fieldName); c.Caption = caption; return c; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public void Remove(GridColumn column) { List.Remove(column); }
        public bool Contains(GridColumn column) { return List.Contains(column); }
        public int IndexOf(GridColumn column) { return List.IndexOf(column); }
        internal int NextVisibleIndex() { int n = 0; foreach (GridColumn c in List) if (c.VisibleIndex >= n) n = c.VisibleIndex + 1; return n; }
        protected override void OnInsertComplete(int index, object value) { ((GridColumn)value).View = view; view?.ColumnsChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((GridColumn)value).View = null; view?.ColumnsChanged(); }
        protected override void OnClearComplete() { view?.ColumnsChanged(); }
        IEnumerator<GridColumn> IEnumerable<GridColumn>.GetEnumerator() { foreach (GridColumn c in List) yield return c; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; }
    }
    public class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        private readonly ColumnView view;
        internal GridColumnSortInfoCollection(ColumnView view) { this.view = view; }
        public void AddRange(GridColumnSortInfo[] infos) { foreach (var i in infos) Add(i); }
        public void ClearAndAddRange(GridColumnSortInfo[] infos) { Clear(); AddRange(infos); }
        public void ClearAndAddRange(GridColumnSortInfo[] infos, int groupCount) { Clear(); AddRange(infos); view.GroupCountInternal = groupCount; }
        public int GroupCount { get { return view.GroupCountInternal; } }
        protected override void InsertItem(int index, GridColumnSortInfo item) { base.InsertItem(index, item); item.Column.SortOrder = item.SortOrder; }
        protected override void ClearItems() { base.ClearItems(); view.GroupCountInternal = 0; }
    }
}
