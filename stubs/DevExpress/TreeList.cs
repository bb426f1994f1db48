// Stand-in: DevExpress.XtraTreeList (unbound multi-column tree), built on a WinForms DataGridView.
// Visible nodes are the grid's rows; the first column shows the indent and an expand sign, a click on it toggles the node.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum LineStyle { None, Percent50, Solid, Dark, Large, Light, Wide }

    public class GetCustomNodeCellStyleEventArgs : EventArgs
    {
        public GetCustomNodeCellStyleEventArgs(TreeListNode node, TreeListColumn column, AppearanceObject appearance) { Node = node; Column = column; Appearance = appearance; }
        public TreeListNode Node { get; }
        public TreeListColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void GetCustomNodeCellStyleEventHandler(object sender, GetCustomNodeCellStyleEventArgs e);

    public class CompareNodeValuesEventArgs : EventArgs
    {
        public CompareNodeValuesEventArgs(TreeListNode node1, TreeListNode node2, object value1, object value2, TreeListColumn column, SortOrder order, int result)
        { Node1 = node1; Node2 = node2; NodeValue1 = value1; NodeValue2 = value2; Column = column; SortOrder = order; Result = result; }
        public TreeListNode Node1 { get; }
        public TreeListNode Node2 { get; }
        public object NodeValue1 { get; }
        public object NodeValue2 { get; }
        public TreeListColumn Column { get; }
        public SortOrder SortOrder { get; }
        public int Result { get; set; }
    }
    public delegate void CompareNodeValuesEventHandler(object sender, CompareNodeValuesEventArgs e);


    /// <summary>
    /// Editable is only stored: the grid is always read-only, so cells never edit in place, unlike
    /// DevExpress TreeList, where Editable allows it.
    /// </summary>
    public class TreeListOptionsBehavior { public bool Editable { get; set; } = true; public DefaultBoolean AllowPixelScrolling { get; set; } public bool AllowExpandOnDblClick { get; set; } = true; }
    public class TreeListOptionsView
    {
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public bool ShowIndentAsRowStyle { get; set; }
        public bool ShowIndicator { get; set; } = true;
        public bool ShowColumns { get; set; } = true;
    }
    /// <summary>
    /// MultiSelect is only stored; the grid allows one selected row at a time whatever it says.
    /// </summary>
    public class TreeListOptionsSelection { public bool EnableAppearanceFocusedCell { get; set; } = true; public bool EnableAppearanceFocusedRow { get; set; } = true; public bool MultiSelect { get; set; } }
    public class TreeListOptionsCustomization { public bool AllowQuickHideColumns { get; set; } = true; public bool AllowColumnMoving { get; set; } = true; public bool AllowSort { get; set; } = true; }
    public class TreeListOptionsMenu { public bool EnableColumnMenu { get; set; } = true; public bool EnableFooterMenu { get; set; } = true; public bool ShowAutoFilterRowItem { get; set; } = true; }

    /// <summary>A tree of nodes with one value per column.</summary>
    public class TreeList : UserControl, ISupportInitialize
    {
        private readonly DataGridView grid;
        private readonly List<TreeListNode> shown = new List<TreeListNode>();
        private int loadCount;
        private TreeListNode focused;
        private int lastId;

        public TreeList()
        {
            grid = new DataGridView
            {
                Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AllowUserToResizeRows = false, ReadOnly = true,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, RowHeadersVisible = false, BackgroundColor = SystemColors.Window,
                AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, BorderStyle = System.Windows.Forms.BorderStyle.None, VirtualMode = true
            };
            grid.CellValueNeeded += (s, e) => { if (e.RowIndex < shown.Count) e.Value = CellText(shown[e.RowIndex], e.ColumnIndex); };
            grid.CellFormatting += OnCellFormatting;
            grid.CellClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex == 0 && shown[e.RowIndex].HasChildren) { var n = shown[e.RowIndex]; n.Expanded = !n.Expanded; } };
            grid.CurrentCellChanged += (s, e) => { focused = grid.CurrentCell != null && grid.CurrentCell.RowIndex < shown.Count ? shown[grid.CurrentCell.RowIndex] : null; };
            grid.DoubleClick += (s, e) => OnDoubleClick(e);
            grid.Click += (s, e) => OnClick(e);
            grid.MouseDown += (s, e) => OnMouseDown(e);
            grid.MouseUp += (s, e) => OnMouseUp(e);
            grid.KeyDown += (s, e) => OnKeyDown(e);
            Controls.Add(grid);
            Nodes = new TreeListNodes(this, null);
            Columns = new TreeListColumnCollection(this);
        }
        public TreeListNodes Nodes { get; }
        public TreeListColumnCollection Columns { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsSelection OptionsSelection { get; } = new TreeListOptionsSelection();
        public TreeListOptionsCustomization OptionsCustomization { get; } = new TreeListOptionsCustomization();
        public TreeListOptionsMenu OptionsMenu { get; } = new TreeListOptionsMenu();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        /// <summary>
        /// No tree lines are drawn whatever TreeLineStyle says, and BorderStyle never reaches the
        /// grid, whose border is always none.
        /// </summary>
        public LineStyle TreeLineStyle { get; set; }
        public new DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// DataSource is only stored: nodes are never built from it and RefreshDataSource only
        /// redraws the nodes added by hand, unlike DevExpress, which binds the tree to the source.
        /// </summary>
        public object DataSource { get; set; }
        public event GetCustomNodeCellStyleEventHandler NodeCellStyle;
        public event CompareNodeValuesEventHandler CompareNodeValues;

        public TreeListNode FocusedNode
        {
            get { return focused; }
            set { int i = shown.IndexOf(value); if (i >= 0 && grid.ColumnCount > 0) grid.CurrentCell = grid.Rows[i].Cells[0]; }
        }
        public void BeginInit() { loadCount++; }
        public void EndInit() { EndUnboundLoad(); }
        public void BeginUnboundLoad() { loadCount++; }
        public void EndUnboundLoad() { if (loadCount > 0) loadCount--; Rebuild(); }
        public void BeginUpdate() { loadCount++; }
        public void EndUpdate() { EndUnboundLoad(); }
        public void ExpandAll() { foreach (TreeListNode n in Nodes) n.ExpandAllInternal(true); Rebuild(); }
        public void BestFitColumns() { grid.AutoResizeColumns(); }
        public void RefreshDataSource() { Rebuild(); }
        /// <summary>
        /// Does nothing here, while DevExpress creates columns from the data source.
        /// </summary>
        public void PopulateColumns() { }
        public TreeListNode AppendNode(object nodeData, int parentNodeId) { return AppendNode(nodeData, FindNodeByID(parentNodeId), null); }
        public TreeListNode AppendNode(object nodeData, int parentNodeId, object tag) { return AppendNode(nodeData, FindNodeByID(parentNodeId), tag); }
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode) { return AppendNode(nodeData, parentNode, null); }
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode, object tag)
        {
            var node = new TreeListNode(lastId++, this) { Tag = tag };
            if (nodeData is object[] values) node.Values = (object[])values.Clone();
            else if (nodeData != null) node.Values = new[] { nodeData };
            (parentNode == null ? Nodes : parentNode.Nodes).AddNode(node);
            return node;
        }
        public TreeListNode FindNodeByID(int id)
        {
            if (id < 0) return null;
            TreeListNode found = null;
            Visit(Nodes, n => { if (n.Id == id) found = n; });
            return found;
        }
        private static void Visit(TreeListNodes nodes, Action<TreeListNode> action) { foreach (TreeListNode n in nodes) { action(n); Visit(n.Nodes, action); } }

        /// <summary>Whether the rows need more height than the control shows (the owner grows a form until it is false).</summary>
        private bool IsNeededVScrollBar
        {
            get
            {
                int needed = (grid.ColumnHeadersVisible ? grid.ColumnHeadersHeight : 0) + 2;
                foreach (DataGridViewRow r in grid.Rows) needed += r.Height;
                return needed > grid.ClientSize.Height;
            }
        }

        internal void Rebuild()
        {
            if (loadCount > 0) return;
            grid.SuspendLayout();
            var old = focused;
            var cols = new List<TreeListColumn>();
            foreach (TreeListColumn c in Columns) if (c.Visible) cols.Add(c);
            cols.Sort((a, b) => a.VisibleIndex.CompareTo(b.VisibleIndex));
            if (grid.ColumnCount != cols.Count || !SameColumns(cols))
            {
                grid.Columns.Clear();
                foreach (var c in cols)
                {
                    // Width becomes a FillWeight, so it sets a column's share of the grid width
                    // rather than pixels as in DevExpress: widths 100 and 50 give two thirds and
                    // one third of the width.
                    var dc = new DataGridViewTextBoxColumn { HeaderText = c.Caption, Tag = c, MinimumWidth = Math.Max(2, c.MinWidth), FillWeight = Math.Max(1, c.Width), SortMode = DataGridViewColumnSortMode.NotSortable };
                    dc.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                    grid.Columns.Add(dc);
                }
            }
            grid.ColumnHeadersVisible = OptionsView.ShowColumns;
            grid.RowHeadersVisible = false;
            shown.Clear();
            Sort(Nodes);
            Collect(Nodes);
            grid.RowCount = 0;
            grid.RowCount = shown.Count;
            grid.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells);
            grid.ResumeLayout();
            grid.Invalidate();
            if (old != null && shown.Contains(old)) FocusedNode = old;
        }
        private bool SameColumns(List<TreeListColumn> cols) { for (int i = 0; i < cols.Count; i++) if (grid.Columns[i].Tag != cols[i]) return false; return true; }
        private void Collect(TreeListNodes nodes) { foreach (TreeListNode n in nodes) { if (!n.Visible) continue; shown.Add(n); if (n.Expanded) Collect(n.Nodes); } }
        private void Sort(TreeListNodes nodes)
        {
            TreeListColumn sortColumn = null;
            // Only the first column with a SortOrder sorts and SortIndex is ignored, unlike
            // DevExpress, which can sort by several columns in SortIndex order.
            foreach (TreeListColumn c in Columns) if (c.SortOrder != SortOrder.None) { sortColumn = c; break; }
            if (sortColumn != null)
            {
                var c = sortColumn;
                nodes.SortNodes((a, b) =>
                {
                    object va = a.GetValue(c.AbsoluteIndex), vb = b.GetValue(c.AbsoluteIndex);
                    // Values compare as text in the current culture, so 10 sorts before 9, unlike
                    // DevExpress, which compares numbers as numbers; a CompareNodeValues handler
                    // can set Result to change this.
                    int r = string.Compare(Convert.ToString(va), Convert.ToString(vb), StringComparison.CurrentCulture);
                    var e = new CompareNodeValuesEventArgs(a, b, va, vb, c, c.SortOrder, r);
                    CompareNodeValues?.Invoke(this, e);
                    return c.SortOrder == SortOrder.Descending ? -e.Result : e.Result;
                });
            }
            foreach (TreeListNode n in nodes) Sort(n.Nodes);
        }
        private string CellText(TreeListNode node, int gridColumn)
        {
            var c = (TreeListColumn)grid.Columns[gridColumn].Tag;
            string text = node.GetDisplayText(c.AbsoluteIndex);
            if (gridColumn != 0) return text;
            string sign = node.HasChildren ? (node.Expanded ? "\u25BE " : "\u25B8 ") : "   ";
            return new string(' ', node.Level * 4) + sign + text;
        }
        private void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            // Only font, back color and fore color from the handler's appearance reach the cell;
            // any other appearance setting it makes is ignored.
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count || NodeCellStyle == null) return;
            var a = new AppearanceObject();
            a.Font = e.CellStyle.Font ?? Font;
            a.Options.UseFont = false;
            NodeCellStyle(this, new GetCustomNodeCellStyleEventArgs(shown[e.RowIndex], (TreeListColumn)grid.Columns[e.ColumnIndex].Tag, a));
            if (a.Options.UseFont) e.CellStyle.Font = a.Font;
            if (!a.BackColor.IsEmpty) e.CellStyle.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) e.CellStyle.ForeColor = a.ForeColor;
        }
        internal bool Loading { get { return loadCount > 0; } }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNode
    {
        private bool expanded;
        internal TreeListNode(int id, TreeList owner) { Id = id; TreeList = owner; Nodes = new TreeListNodes(owner, this); }
        public int Id { get; }
        public TreeList TreeList { get; }
        public TreeListNodes Nodes { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNode Parent { get { return ParentNode; } }
        public object Tag { get; set; }
        public bool Checked { get; set; }
        public CheckState CheckState { get { return Checked ? CheckState.Checked : CheckState.Unchecked; } set { Checked = value == CheckState.Checked; } }
        public bool Visible { get; set; } = true;
        public bool HasChildren { get { return Nodes.Count > 0; } }
        public int Level { get { return ParentNode == null ? 0 : ParentNode.Level + 1; } }
        internal object[] Values = new object[0];
        public bool Expanded { get { return expanded; } set { if (expanded == value) return; expanded = value; TreeList.Rebuild(); } }
        public void Expand() { Expanded = true; }
        public void Collapse() { Expanded = false; }
        public void ExpandAll() { ExpandAllInternal(true); TreeList.Rebuild(); }
        internal void ExpandAllInternal(bool value) { expanded = value; foreach (TreeListNode n in Nodes) n.ExpandAllInternal(value); }
        public object GetValue(int columnIndex) { return columnIndex >= 0 && columnIndex < Values.Length ? Values[columnIndex] : null; }
        public object GetValue(TreeListColumn column) { return column == null ? null : GetValue(column.AbsoluteIndex); }
        public object GetValue(string fieldName) { var c = TreeList.Columns.ColumnByFieldName(fieldName); return c == null ? null : GetValue(c.AbsoluteIndex); }
        public void SetValue(int columnIndex, object value)
        {
            if (columnIndex < 0) return;
            if (columnIndex >= Values.Length) Array.Resize(ref Values, columnIndex + 1);
            Values[columnIndex] = value;
            TreeList.Rebuild();
        }
        public void SetValue(TreeListColumn column, object value) { SetValue(column.AbsoluteIndex, value); }
        public string GetDisplayText(int columnIndex)
        {
            object v = GetValue(columnIndex);
            var c = columnIndex >= 0 && columnIndex < TreeList.Columns.Count ? TreeList.Columns[columnIndex] : null;
            if (c?.ColumnEdit != null) return c.ColumnEdit.GetDisplayText(v);
            return v == null || v == DBNull.Value ? "" : Convert.ToString(v);
        }
        public string GetDisplayText(TreeListColumn column) { return GetDisplayText(column.AbsoluteIndex); }
        public string GetDisplayText(string fieldName) { var c = TreeList.Columns.ColumnByFieldName(fieldName); return c == null ? "" : GetDisplayText(c.AbsoluteIndex); }
        public TreeListNode FirstNode { get { return Nodes.Count > 0 ? Nodes[0] : null; } }
    }

    public class TreeListNodes : IEnumerable
    {
        private readonly List<TreeListNode> list = new List<TreeListNode>();
        private readonly TreeList owner;
        private readonly TreeListNode parent;
        internal TreeListNodes(TreeList owner, TreeListNode parent) { this.owner = owner; this.parent = parent; }
        public int Count { get { return list.Count; } }
        public TreeListNode this[int index] { get { return list[index]; } }
        public TreeListNode ParentNode { get { return parent; } }
        public TreeListNode FirstNode { get { return list.Count > 0 ? list[0] : null; } }
        public TreeListNode Add(object[] nodeData) { return owner.AppendNode(nodeData, parent); }
        internal void AddNode(TreeListNode node) { node.ParentNode = parent; list.Add(node); owner.Rebuild(); }
        public void Remove(TreeListNode node) { if (list.Remove(node)) owner.Rebuild(); }
        public void Clear() { list.Clear(); owner.Rebuild(); }
        public int IndexOf(TreeListNode node) { return list.IndexOf(node); }
        internal void SortNodes(Comparison<TreeListNode> comparison)
        {
            // A stable sort, so equal nodes (for example top-level headers) keep their order.
            var indexed = new List<KeyValuePair<int, TreeListNode>>();
            for (int i = 0; i < list.Count; i++) indexed.Add(new KeyValuePair<int, TreeListNode>(i, list[i]));
            indexed.Sort((a, b) => { int r = comparison(a.Value, b.Value); return r != 0 ? r : a.Key.CompareTo(b.Key); });
            list.Clear();
            foreach (var kv in indexed) list.Add(kv.Value);
        }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowMoveToCustomizationForm { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool FixedWidth { get; set; }
    }

    public class TreeListColumn : Component
    {
        private SortOrder sortOrder;
        public string Name { get; set; } = "";
        public string Caption { get; set; } = "";
        public string FieldName { get; set; } = "";
        /// <summary>
        /// Visible and VisibleIndex are separate here: a column shows only when Visible is true,
        /// and VisibleIndex only orders the shown columns, while in DevExpress setting one also
        /// sets the other.
        /// </summary>
        public bool Visible { get; set; }
        public int VisibleIndex { get; set; } = -1;
        public int Width { get; set; } = 50;
        public int MinWidth { get; set; } = 20;
        public int SortIndex { get; set; } = -1;
        public SortOrder SortOrder { get { return sortOrder; } set { sortOrder = value; TreeList?.Rebuild(); } }
        public RepositoryItem ColumnEdit { get; set; }
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();
        /// <summary>
        /// AppearanceCell, AppearanceHeader and Format are only stored and never used to draw or
        /// format cells; of the column's settings only ColumnEdit shapes the shown cell text.
        /// </summary>
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public FormatInfo Format { get; } = new FormatInfo();
        public TreeList TreeList { get; internal set; }
        public int AbsoluteIndex { get { return TreeList == null ? -1 : TreeList.Columns.IndexOf(this); } }
        public object Tag { get; set; }
    }

    public class TreeListColumnCollection : CollectionBase, IEnumerable<TreeListColumn>
    {
        private readonly TreeList owner;
        internal TreeListColumnCollection(TreeList owner) { this.owner = owner; }
        public TreeListColumn this[int index] { get { return (TreeListColumn)List[index]; } }
        public TreeListColumn this[string fieldName] { get { return ColumnByFieldName(fieldName); } }
        public TreeListColumn ColumnByFieldName(string fieldName) { foreach (TreeListColumn c in List) if (c.FieldName == fieldName) return c; return null; }
        public TreeListColumn Add() { var c = new TreeListColumn(); Add(c); return c; }
        public int Add(TreeListColumn column) { return List.Add(column); }
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public TreeListColumn AddField(string fieldName) { var c = new TreeListColumn { FieldName = fieldName, Caption = fieldName }; Add(c); return c; }
        public int IndexOf(TreeListColumn column) { return List.IndexOf(column); }
        protected override void OnInsertComplete(int index, object value) { ((TreeListColumn)value).TreeList = owner; owner.Rebuild(); }
        protected override void OnRemoveComplete(int index, object value) { ((TreeListColumn)value).TreeList = null; owner.Rebuild(); }
        IEnumerator<TreeListColumn> IEnumerable<TreeListColumn>.GetEnumerator() { foreach (TreeListColumn c in List) yield return c; }
    }
}
