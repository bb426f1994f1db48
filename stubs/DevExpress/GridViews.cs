// Stand-in: DevExpress.XtraGrid.Views (BaseView, ColumnView, GridView, their options, events and hit info).
// The view drives the DataGridView of its GridControl; options are plain state except the few the grid can honour.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Data;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>
    /// Maps a ColumnView or GridView onto the WinForms DataGridView of its GridControl. Attach
    /// hooks the grid's events, and BuildColumns makes one DataGridView column for each visible
    /// GridColumn, so a row handle is just a displayed row index. Cell text, editors and values go
    /// back through the view's events (CustomColumnDisplayText, CustomRowCellEdit, ShowingEditor,
    /// ValidatingEditor, CellValueChanged). A repository item's editor is laid over the cell and
    /// posts its value through WriteCell. Unlike DevExpress, this stub makes no group rows, filter
    /// rows or preview rows, and many options and appearances are only stored.
    /// </summary>
    public enum GridAnimationType { Default, NeverAnimate, AnimateAllContent, AnimateFocusedItem }
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(GridColumn column, object value, string displayText, int rowHandle, int listSourceRowIndex) { Column = column; Value = value; DisplayText = displayText; RowHandle = rowHandle; ListSourceRowIndex = listSourceRowIndex; }
        public GridColumn Column { get; }
        public object Value { get; }
        public string DisplayText { get; set; }
        public int RowHandle { get; }
        public int ListSourceRowIndex { get; }
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class BaseContainerValidateEditorEventArgs : EventArgs
    {
        public BaseContainerValidateEditorEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; }
    }
    public delegate void BaseContainerValidateEditorEventHandler(object sender, BaseContainerValidateEditorEventArgs e);

    public class RowObjectCustomDrawEventArgs : EventArgs
    {
        public RowObjectCustomDrawEventArgs(Graphics graphics, Rectangle bounds, int rowHandle, AppearanceObject appearance) { Graphics = graphics; Bounds = bounds; RowHandle = rowHandle; Appearance = appearance; }
        public Graphics Graphics { get; }
        public Rectangle Bounds { get; }
        public int RowHandle { get; }
        public AppearanceObject Appearance { get; }
        public object Info { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void RowObjectCustomDrawEventHandler(object sender, RowObjectCustomDrawEventArgs e);

    public class ColumnViewOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool FocusLeaveOnTab { get; set; }
        public bool AllowPixelScrolling { get; set; }
        public DefaultBoolean AllowAddRows { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
        public bool AutoExpandAllGroups { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
    }
    public class ColumnViewOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowPreview { get; set; }
        public bool ShowIndentAsRowStyle { get; set; }
        public bool ShowGroupedColumns { get; set; }
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowFooter { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        public bool AutoCalcPreviewLineCount { get; set; }
        public bool AllowHotTrack { get; set; }
        public int BestFitMaxRowCount { get; set; } = -1;
        public GridAnimationType AnimationType { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public NewItemRowPosition NewItemRowPosition { get; set; }
        public GroupFooterShowMode GroupFooterShowMode { get; set; }
        public DrawFocusRectStyle FocusRectStyle { get; set; }
    }
    public class ColumnViewOptionsSelection
    {
        public bool MultiSelect { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool UseIndicatorForSelection { get; set; } = true;
    }
    public class ColumnViewOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
    }
    public class ColumnViewOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowAutoFilterRowItem { get; set; } = true;
    }
    public class ColumnViewOptionsFilter
    {
        public bool AllowColumnMRUFilterList { get; set; } = true;
    }
    public class ColumnViewOptionsNavigation
    {
        public bool UseTabKey { get; set; } = true;
        public bool AutoFocusNewRow { get; set; }
    }
    public class ColumnViewOptionsDetail
    {
        public bool EnableMasterViewMode { get; set; } = true;
    }
    public class OptionsLayoutGrid
    {
    }

    public abstract class BaseView : Component, ISupportInitialize
    {
        public GridControl GridControl { get; set; }
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public bool IsLoading { get; private set; }
        public virtual void BeginInit() { IsLoading = true; }
        public virtual void EndInit() { IsLoading = false; }
        internal abstract void Attach(GridControl grid);
        internal abstract void Detach();
        public void Focus() { GridControl?.Focus(); }
        public virtual void RefreshData() { GridControl?.RefreshDataSource(); }
        public void Invalidate() { GridControl?.Grid.Invalidate(); }
        /// <summary>Until EndDataUpdate the grid is unbound, so a change of its data source (JobManager makes them on a worker thread) touches no control; EndDataUpdate binds it again.</summary>
        public void BeginDataUpdate() { if (GridControl != null) GridControl.Grid.DataSource = null; }
        public void EndDataUpdate() { if (GridControl != null) { GridControl.Grid.DataSource = GridControl.DataSource; RefreshData(); } }
        /// <summary>
        /// BeginUpdate unbinds the grid's data here, just as BeginDataUpdate does. In DevExpress,
        /// BeginUpdate only locks the view's repainting and leaves the data bound.
        /// </summary>
        public void BeginUpdate() { BeginDataUpdate(); }
        public void EndUpdate() { EndDataUpdate(); }
        /// <summary>
        /// BeginSort does nothing here, and EndSort applies just one sorted column through
        /// ApplySort. DevExpress defers and then applies sorting by every column that has a sort
        /// order.
        /// </summary>
        public void BeginSort() { }
        public void EndSort() { (this as ColumnView)?.ApplySort(); }
    }

    /// <summary>The view's rows and columns as the DataGridView shows them (handle = displayed row index).</summary>
    public class ColumnView : BaseView
    {
        private int focusedHandle = GridControl.InvalidRowHandle;
        private IBindingList boundList;
        private bool building;
        private BaseEdit activeEditor;
        private int editorRow = -1;
        private GridColumn editorColumn;
        internal int GroupCountInternal;
        public ColumnView() { Columns = new GridColumnCollection(this); SortInfo = new GridColumnSortInfoCollection(this); }
        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsView OptionsView { get; } = new ColumnViewOptionsView();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        public ColumnViewOptionsCustomization OptionsCustomization { get; } = new ColumnViewOptionsCustomization();
        public ColumnViewOptionsMenu OptionsMenu { get; } = new ColumnViewOptionsMenu();
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public ColumnViewOptionsNavigation OptionsNavigation { get; } = new ColumnViewOptionsNavigation();
        public ColumnViewOptionsDetail OptionsDetail { get; } = new ColumnViewOptionsDetail();
        /// <summary>
        /// Stored only: no row is hidden by this string. In DevExpress, the active filter string
        /// filters the view's rows.
        /// </summary>
        public string ActiveFilterString { get; set; } = "";
        public object Images { get; set; }
        /// <summary>
        /// Setting GroupCount only stores the number. DevExpress groups the rows by that many
        /// sorted columns, but this stub never makes group rows.
        /// </summary>
        public int GroupCount { get { return GroupCountInternal; } set { GroupCountInternal = value; } }
        public object DataSource { get { return GridControl?.DataSource; } }

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CancelEventHandler ShowingEditor;
        public event BaseContainerValidateEditorEventHandler ValidatingEditor;
        public event RowDeletedEventHandler RowDeleted;
        public event EventHandler RowCountChanged;
        public event EventHandler DoubleClick;
        public event EventHandler Click;
        public event KeyEventHandler KeyDown;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;

        protected DataGridView Grid { get { return GridControl?.Grid; } }
        internal override void Attach(GridControl grid)
        {
            GridControl = grid;
            var g = grid.Grid;
            g.CellFormatting += OnCellFormatting;
            g.CurrentCellChanged += OnCurrentCellChanged;
            g.CellBeginEdit += OnCellBeginEdit;
            g.KeyPress += OnGridKeyPress;
            g.CellValueChanged += OnGridCellValueChanged;
            g.CellDoubleClick += (s, e) => DoubleClick?.Invoke(this, EventArgs.Empty);
            g.CellClick += (s, e) => Click?.Invoke(this, EventArgs.Empty);
            g.MouseDown += (s, e) => MouseDown?.Invoke(this, e);
            g.MouseUp += (s, e) => MouseUp?.Invoke(this, e);
            g.MouseUp += OnGridMouseUp;
            g.CellPainting += OnCellPainting;
            g.UserDeletingRow += OnUserDeletingRow;
            g.ColumnHeaderMouseClick += OnHeaderClick;
            g.DataBindingComplete += (s, e) => { ApplyFormatting(); };
            g.RowsAdded += (s, e) => RaiseRowCountChanged();
            g.RowsRemoved += (s, e) => { if (e.RowCount > 0) RaiseRowCountChanged(); };
            g.Scroll += (s, e) => CloseEditor();
            g.ColumnWidthChanged += (s, e) => CloseEditor();
            g.Paint += OnGridPaint;
            BuildColumns();
        }
        internal override void Detach() { }
        internal void RaiseKeyDown(KeyEventArgs e)
        {
            KeyDown?.Invoke(this, e);
            if (!e.Handled && e.KeyCode == Keys.F2 && Grid?.CurrentCell != null) ShowEditor();
        }
        internal void RaiseRowCountChanged() { RowCountChanged?.Invoke(this, EventArgs.Empty); }
        internal void ColumnChanged(GridColumn c) { if (!building) ColumnsChanged(); }
        internal void ColumnsChanged() { if (GridControl != null && !building && !IsLoading) BuildColumns(); }
        public override void EndInit() { base.EndInit(); BuildColumns(); }

        /// <summary>Makes the DataGridView columns from the visible GridColumns in VisibleIndex order.</summary>
        internal void BuildColumns()
        {
            var g = Grid;
            if (g == null || building) return;
            building = true;
            try
            {
                if (Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns) PopulateColumnsInternal();
                g.Columns.Clear();
                var visible = new List<GridColumn>();
                foreach (GridColumn c in Columns) if (c.Visible) visible.Add(c);
                visible.Sort((a, b) => a.VisibleIndex.CompareTo(b.VisibleIndex));
                foreach (var c in visible)
                {
                    DataGridViewColumn dc;
                    if (c.ColumnEdit is RepositoryItemCheckEdit) dc = new DataGridViewCheckBoxColumn { ThreeState = false };
                    else if (c.ColumnEdit is RepositoryItemPictureEdit) dc = new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom };
                    else dc = new DataGridViewTextBoxColumn();
                    dc.DataPropertyName = c.FieldName;
                    dc.Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name;
                    dc.HeaderText = c.OptionsColumn.ShowCaption ? c.GetTextCaption() : "";
                    dc.Width = Math.Max(c.MinWidth, c.Width);
                    dc.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly || (c.ColumnEdit != null && c.ColumnEdit.ReadOnly);
                    dc.SortMode = c.OptionsColumn.AllowSort && OptionsCustomization.AllowSort ? DataGridViewColumnSortMode.Programmatic : DataGridViewColumnSortMode.NotSortable;
                    dc.Tag = c;
                    c.GridColumnOf = dc;
                    g.Columns.Add(dc);
                }
                g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
                g.RowHeadersVisible = OptionsView.ShowIndicator;
                g.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
                g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
                g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing;
                g.MultiSelect = OptionsSelection.MultiSelect;
                g.AllowUserToDeleteRows = OptionsBehavior.AllowDeleteRows == DefaultBoolean.True;
                g.StandardTab = OptionsBehavior.FocusLeaveOnTab || !OptionsNavigation.UseTabKey;
            }
            finally { building = false; }
        }
        private void PopulateColumnsInternal()
        {
            var cm = GridControl?.CurrencyManager;
            if (cm == null) return;
            int i = 0;
            foreach (PropertyDescriptor p in cm.GetItemProperties())
            {
                if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue;
                Columns.Add(new GridColumn { FieldName = p.Name, Caption = p.DisplayName, VisibleIndex = i++ });
            }
        }
        public void PopulateColumns() { Columns.Clear(); PopulateColumnsInternal(); BuildColumns(); }
        internal void AfterBind()
        {
            if (Columns.Count == 0) BuildColumns();
            // The list itself is listened to: its currency manager, which passes the change on to the rows, is told first.
            if (boundList != null) boundList.ListChanged -= OnListChanged;
            boundList = GridControl?.CurrencyManager?.List as IBindingList;
            if (boundList != null) boundList.ListChanged += OnListChanged;
            foreach (GridColumn c in Columns)
            {
                var cm = GridControl?.CurrencyManager;
                var p = cm?.GetItemProperties().Find(c.FieldName, true);
                if (p != null) c.ColumnType = p.PropertyType;
            }
            ApplySort();
            int prev = focusedHandle;
            focusedHandle = RowCount > 0 && Grid.CurrentCell != null ? Grid.CurrentCell.RowIndex : (RowCount > 0 ? 0 : GridControl.InvalidRowHandle);
            if (prev != focusedHandle) FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, focusedHandle));
        }
        internal void ApplySort()
        {
            var g = Grid;
            if (g == null || building) return;
            foreach (GridColumn c in Columns)
            {
                if (c.SortOrder == ColumnSortOrder.None || c.GridColumnOf == null || c.GridColumnOf.DataGridView != g) continue;
                try { if (g.DataSource is IBindingList bl && bl.SupportsSorting || g.DataSource is DataTable || g.DataSource is DataView || g.DataSource is BindingSource) g.Sort(c.GridColumnOf, c.SortOrder == ColumnSortOrder.Descending ? ListSortDirection.Descending : ListSortDirection.Ascending); }
                catch (InvalidOperationException) { }
                // Only the first column with a sort order is applied, since a DataGridView sorts
                // by a single column. DevExpress sorts by all sorted columns in turn.
                break;
            }
        }
        private void OnHeaderClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left || e.ColumnIndex < 0) return;
            var c = Grid.Columns[e.ColumnIndex].Tag as GridColumn;
            if (c == null || Grid.Columns[e.ColumnIndex].SortMode == DataGridViewColumnSortMode.NotSortable) return;
            var order = c.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            foreach (GridColumn other in Columns) if (other != c) other.SortOrder = ColumnSortOrder.None;
            c.SortOrder = order;
        }
        private void ApplyFormatting() { Grid?.Invalidate(); }

        private void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var c = Grid.Columns[e.ColumnIndex].Tag as GridColumn;
            if (c == null) return;
            object value = GetRowCellValue(e.RowIndex, c);
            var item = EditorItem(e.RowIndex, c, false);
            if (!(item is RepositoryItemCheckEdit) && !(item is RepositoryItemPictureEdit))
            {
                string text = item != null ? item.GetDisplayText(value) : (value == null || value == DBNull.Value ? "" : c.DisplayFormat.GetDisplayText(value));
                if (CustomColumnDisplayText != null)
                {
                    var args = new CustomColumnDisplayTextEventArgs(c, value, text, e.RowIndex, GetDataSourceRowIndex(e.RowIndex));
                    CustomColumnDisplayText(this, args);
                    text = args.DisplayText;
                }
                e.Value = text;
                e.FormattingApplied = true;
            }
            else if (item is RepositoryItemCheckEdit ce)
            {
                e.Value = ce.ValuesChecked(value);
                e.FormattingApplied = true;
            }
            else if (item is RepositoryItemPictureEdit)
            {
                if (value is byte[] bytes && bytes.Length > 0) { try { e.Value = Image.FromStream(new System.IO.MemoryStream(bytes)); } catch (ArgumentException) { e.Value = null; } }
                e.FormattingApplied = true;
            }
            ApplyCellStyle(e.RowIndex, c, e.CellStyle);
        }
        internal virtual void ApplyCellStyle(int rowHandle, GridColumn column, DataGridViewCellStyle style)
        {
            var a = column.AppearanceCell;
            if (!a.BackColor.IsEmpty) style.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) style.ForeColor = a.ForeColor;
            if (a.HasFont) style.Font = a.Font;
            if (a.Options.UseTextOptions || a.TextOptions.HAlignment != HorzAlignment.Default)
                style.Alignment = a.TextOptions.HAlignment == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : a.TextOptions.HAlignment == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
            if (a.TextOptions.WordWrap == WordWrap.Wrap) style.WrapMode = DataGridViewTriState.True;
        }
        protected virtual void OnGridPaint(object sender, PaintEventArgs e) { }
        internal virtual RepositoryItem EditorItem(int rowHandle, GridColumn column, bool forEditing) { return column.ColumnEdit; }

        /// <summary>OptionsNavigation.AutoFocusNewRow: a record added to the data source becomes the focused row, and so the current one of the fields bound beside the grid.</summary>
        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            var cm = GridControl?.CurrencyManager;
            if (e.ListChangedType == ListChangedType.ItemAdded && OptionsNavigation.AutoFocusNewRow && cm?.List == boundList) cm.Position = e.NewIndex;
        }
        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            var g = Grid;
            g.Invalidate();   // the focused cell's editor buttons move with it
            int now = g.CurrentCell == null ? GridControl.InvalidRowHandle : g.CurrentCell.RowIndex;
            if (now == focusedHandle) return;
            CloseEditor();
            int prev = focusedHandle;
            focusedHandle = now;
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, now));
        }

        /// <summary>Editing through the cell's repository item (the column's or the one handed for the row): its editor is laid over the cell and writes back on leave.</summary>
        private void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var c = Grid.Columns[e.ColumnIndex].Tag as GridColumn;
            var showing = new CancelEventArgs();
            ShowingEditor?.Invoke(this, showing);
            if (showing.Cancel) { e.Cancel = true; return; }
            var item = c == null ? null : EditorItem(e.RowIndex, c, true);
            if (item == null || item is RepositoryItemCheckEdit) return;
            e.Cancel = true;
            OpenEditor(e.RowIndex, c, item);
        }
        /// <summary>The keystroke that opened the editor reaches the grid, not the editor: it is typed into the editor, replacing the cell's text.</summary>
        private void OnGridKeyPress(object sender, KeyPressEventArgs e)
        {
            var box = (activeEditor as TextEdit)?.MaskBox;
            if (box == null || e.Handled || char.IsControl(e.KeyChar)) return;
            box.SelectAll();
            var m = Message.Create(box.Handle, 0x0102 /* WM_CHAR */, (IntPtr)e.KeyChar, IntPtr.Zero);
            typeof(Control).GetMethod("WndProc", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(box, new object[] { m });
            e.Handled = true;
        }
        private void OpenEditor(int row, GridColumn c, RepositoryItem item)
        {
            CloseEditor();
            if (activeEditor != null) return;
            var g = Grid;
            var edit = item.CreateEditor();
            edit.InplaceType = DevExpress.XtraEditors.Controls.InplaceType.Grid;
            edit.EditValue = GetRowCellValue(row, c);
            edit.IsModified = false;
            Rectangle r = g.GetCellDisplayRectangle(c.GridColumnOf.Index, row, false);
            edit.Bounds = r;
            activeEditor = edit; editorRow = row; editorColumn = c;
            g.Controls.Add(edit);
            edit.BringToFront();
            edit.Focus();
            edit.KeyDown += (s, k) => { if (k.KeyCode == Keys.Enter && !item.IsNeededKey(k.KeyData)) CloseEditor(); else if (k.KeyCode == Keys.Escape) HideEditor(); };
            edit.Leave += (s, a) => { if (activeEditor == edit) CloseEditor(); };
        }
        public void ShowEditor()
        {
            var g = Grid;
            if (g?.CurrentCell == null) return;
            var c = g.Columns[g.CurrentCell.ColumnIndex].Tag as GridColumn;
            var item = c == null ? null : EditorItem(g.CurrentCell.RowIndex, c, true);
            if (item != null && !(item is RepositoryItemCheckEdit)) { var showing = new CancelEventArgs(); ShowingEditor?.Invoke(this, showing); if (!showing.Cancel) OpenEditor(g.CurrentCell.RowIndex, c, item); }
            else g.BeginEdit(true);
        }
        /// <summary>A click on a cell opens its editor where the column is editable, as DevExpress does; the click goes on to the editor's button under it.</summary>
        private void OnGridMouseUp(object sender, MouseEventArgs e)
        {
            var g = Grid;
            var t = g.HitTest(e.X, e.Y);
            var cell = g.CurrentCell;
            if (e.Button != MouseButtons.Left || t.Type != DataGridViewHitTestType.Cell || cell == null || cell.RowIndex != t.RowIndex || cell.ColumnIndex != t.ColumnIndex) return;
            if (cell.ReadOnly || !OptionsBehavior.Editable || OptionsBehavior.ReadOnly || cell is DataGridViewCheckBoxCell || cell is DataGridViewImageCell || IsEditing || g.IsCurrentCellInEditMode) return;
            ShowEditor();
            Control c = activeEditor;
            while (c != null && !(c is Button)) c = c.GetChildAtPoint(c.PointToClient(g.PointToScreen(e.Location)));
            (c as Button)?.PerformClick();
        }
        /// <summary>A button editor's buttons are drawn at the right of the cells that ShowButtonMode names (by default the focused cell), as its editor places them.</summary>
        private void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            var c = e.RowIndex < 0 || e.ColumnIndex < 0 ? null : Grid.Columns[e.ColumnIndex].Tag as GridColumn;
            var item = c == null ? null : EditorItem(e.RowIndex, c, false) as RepositoryItemButtonEdit;
            if (item == null || item is RepositoryItemPopupBase || item is RepositoryItemTimeEdit || item is RepositoryItemSpinEdit || (activeEditor != null && editorRow == e.RowIndex && editorColumn == c)) return;
            var mode = c.ShowButtonMode != ShowButtonModeEnum.Default ? c.ShowButtonMode : OptionsView.ShowButtonMode;
            var cur = Grid.CurrentCell;
            bool focusedCell = cur != null && cur.RowIndex == e.RowIndex && cur.ColumnIndex == e.ColumnIndex;
            if (mode == ShowButtonModeEnum.ShowOnlyInEditor || (mode == ShowButtonModeEnum.ShowForFocusedRow && e.RowIndex != focusedHandle) || ((mode == ShowButtonModeEnum.Default || mode == ShowButtonModeEnum.ShowForFocusedCell) && !focusedCell)) return;
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All);
            int right = e.CellBounds.Right - 1;
            for (int i = item.Buttons.Count - 1; i >= 0; i--)
            {
                var b = item.Buttons[i];
                if (!b.Visible) continue;
                int w = b.Width > 0 ? b.Width : Math.Max(20, TextRenderer.MeasureText(b.DisplayText ?? "", Grid.Font).Width + 10);
                var r = new Rectangle(right - w, e.CellBounds.Top + 1, w, e.CellBounds.Height - 3);
                ControlPaint.DrawButton(e.Graphics, r, b.Enabled ? ButtonState.Normal : ButtonState.Inactive);
                if (b.Image != null) e.Graphics.DrawImage(b.Image, r.X + (r.Width - b.Image.Width) / 2, r.Y + (r.Height - b.Image.Height) / 2);
                else TextRenderer.DrawText(e.Graphics, b.DisplayText, Grid.Font, r, b.Enabled ? SystemColors.ControlText : SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPadding);
                right -= w;
            }
            e.Handled = true;
        }
        public bool IsEditing { get { return activeEditor != null; } }
        /// <summary>Writes the editor's value, converted to the column's type; a value the column can't hold is not written: the editor keeps it with its error.</summary>
        public bool PostEditor()
        {
            if (activeEditor == null) { Grid?.EndEdit(); return true; }
            if (!activeEditor.IsModified) return true;
            var v = new BaseContainerValidateEditorEventArgs(activeEditor.EditValue);
            ValidatingEditor?.Invoke(this, v);
            if (!v.Valid) { activeEditor.ErrorText = v.ErrorText ?? "Invalid value"; return false; }
            object value = v.Value;
            var type = Nullable.GetUnderlyingType(editorColumn.ColumnType) ?? editorColumn.ColumnType;
            bool written;
            try
            {
                if (value is string text && type != typeof(string) && type != typeof(object)) value = Convert.ChangeType(text, type, System.Globalization.CultureInfo.CurrentCulture);
                written = WriteCell(editorRow, editorColumn.FieldName, value);
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException || ex is ArgumentException || ex is DataException)
            {
                activeEditor.ErrorText = ex.Message;
                return false;
            }
            activeEditor.ErrorText = "";
            if (written) CellWritten(editorRow, editorColumn, value);
            activeEditor.IsModified = false;
            return true;
        }
        /// <summary>Posts the editor's value and closes it; an editor whose value could not be written stays open.</summary>
        public void CloseEditor()
        {
            if (activeEditor == null) { Grid?.EndEdit(); return; }
            if (!PostEditor()) return;
            var e = activeEditor;
            bool focused = e.ContainsFocus;
            activeEditor = null;
            e.ErrorText = "";
            e.Parent?.Controls.Remove(e);
            e.Dispose();
            if (focused) Grid.Focus();
        }
        public void HideEditor() { if (activeEditor != null) { activeEditor.IsModified = false; CloseEditor(); } else Grid?.CancelEdit(); }
        private void OnGridCellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var c = Grid.Columns[e.ColumnIndex].Tag as GridColumn;
            if (c != null) CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(e.RowIndex, c, GetRowCellValue(e.RowIndex, c)));
        }
        private void OnUserDeletingRow(object sender, DataGridViewRowCancelEventArgs e)
        {
            object row = e.Row.DataBoundItem;
            int handle = e.Row.Index;
            Grid.BeginInvoke((Action)(() => RowDeleted?.Invoke(this, new RowDeletedEventArgs(handle, row))));
        }

        // Rows
        public int RowCount { get { return Grid?.Rows.Count ?? 0; } }
        /// <summary>
        /// Counts every displayed row. In DevExpress, DataRowCount leaves out group rows that
        /// RowCount may include; with no group rows here, the two counts are equal.
        /// </summary>
        public int DataRowCount { get { return RowCount; } }
        public bool IsValidRowHandle(int rowHandle) { return rowHandle >= 0 && rowHandle < RowCount; }
        public bool IsDataRow(int rowHandle) { return IsValidRowHandle(rowHandle); }
        /// <summary>
        /// Always false here. DevExpress gives group rows negative handles and returns true for
        /// them.
        /// </summary>
        public bool IsGroupRow(int rowHandle) { return false; }
        public bool IsFilterRow(int rowHandle) { return rowHandle == GridControl.AutoFilterRowHandle; }
        public int GetRowHandle(int dataSourceIndex)
        {
            var list = GridControl?.CurrencyManager?.List;
            if (list == null || dataSourceIndex < 0 || dataSourceIndex >= list.Count) return GridControl.InvalidRowHandle;
            object item = list[dataSourceIndex];
            for (int i = 0; i < RowCount; i++) if (ReferenceEquals(Grid.Rows[i].DataBoundItem, item)) return i;
            return GridControl.InvalidRowHandle;
        }
        public int GetDataSourceRowIndex(int rowHandle)
        {
            var list = GridControl?.CurrencyManager?.List;
            object item = GetRow(rowHandle);
            return list == null || item == null ? -1 : list.IndexOf(item);
        }
        public int FocusedRowHandle
        {
            get { return focusedHandle; }
            set
            {
                var g = Grid;
                if (g == null || !IsValidRowHandle(value)) return;
                int col = g.CurrentCell != null ? g.CurrentCell.ColumnIndex : FirstVisibleColumn();
                if (col < 0) return;
                g.CurrentCell = g.Rows[value].Cells[col];
            }
        }
        private int FirstVisibleColumn() { foreach (DataGridViewColumn c in Grid.Columns) if (c.Visible) return c.Index; return -1; }
        public GridColumn FocusedColumn
        {
            get { var g = Grid; return g?.CurrentCell == null ? null : g.Columns[g.CurrentCell.ColumnIndex].Tag as GridColumn; }
            set { var g = Grid; if (g?.CurrentCell != null && value?.GridColumnOf != null && value.GridColumnOf.DataGridView == g) g.CurrentCell = g.Rows[g.CurrentCell.RowIndex].Cells[value.GridColumnOf.Index]; }
        }
        public object GetRow(int rowHandle) { return IsValidRowHandle(rowHandle) ? Grid.Rows[rowHandle].DataBoundItem : null; }
        public object GetFocusedRow() { return GetRow(focusedHandle); }
        public DataRow GetDataRow(int rowHandle) { return (GetRow(rowHandle) as DataRowView)?.Row; }
        public object GetRowCellValue(int rowHandle, GridColumn column) { return column == null ? null : GetRowCellValue(rowHandle, column.FieldName); }
        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            object row = GetRow(rowHandle);
            if (row == null) return null;
            if (row is DataRowView drv) return drv.Row.Table.Columns.Contains(fieldName) ? drv[fieldName] : null;
            var p = TypeDescriptor.GetProperties(row).Find(fieldName, true);
            return p?.GetValue(row);
        }
        public object GetFocusedRowCellValue(string fieldName) { return GetRowCellValue(focusedHandle, fieldName); }
        public object GetFocusedRowCellValue(GridColumn column) { return GetRowCellValue(focusedHandle, column); }
        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            object value = GetRowCellValue(rowHandle, column);
            string text = column.ColumnEdit != null ? column.ColumnEdit.GetDisplayText(value) : column.DisplayFormat.GetDisplayText(value);
            if (CustomColumnDisplayText != null) { var a = new CustomColumnDisplayTextEventArgs(column, value, text, rowHandle, GetDataSourceRowIndex(rowHandle)); CustomColumnDisplayText(this, a); text = a.DisplayText; }
            return text;
        }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) { var c = Columns.ColumnByFieldName(fieldName); return c == null ? Convert.ToString(GetRowCellValue(rowHandle, fieldName)) : GetRowCellDisplayText(rowHandle, c); }
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) { if (column != null) SetRowCellValue(rowHandle, column.FieldName, value, column); }
        public void SetRowCellValue(int rowHandle, string fieldName, object value) { SetRowCellValue(rowHandle, fieldName, value, Columns.ColumnByFieldName(fieldName)); }
        private void SetRowCellValue(int rowHandle, string fieldName, object value, GridColumn column)
        {
            if (WriteCell(rowHandle, fieldName, value)) CellWritten(rowHandle, column, value);
        }
        private bool WriteCell(int rowHandle, string fieldName, object value)
        {
            object row = GetRow(rowHandle);
            if (row == null) return false;
            if (row is DataRowView drv) drv[fieldName] = value ?? DBNull.Value;
            else { var p = TypeDescriptor.GetProperties(row).Find(fieldName, true); if (p != null && !p.IsReadOnly) p.SetValue(row, value == DBNull.Value ? null : value); }
            return true;
        }
        private void CellWritten(int rowHandle, GridColumn column, object value)
        {
            Grid.InvalidateRow(rowHandle);
            if (column != null) CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
        }
        public void SetFocusedRowCellValue(string fieldName, object value) { SetRowCellValue(focusedHandle, fieldName, value); }
        public void SetFocusedRowCellValue(GridColumn column, object value) { SetRowCellValue(focusedHandle, column, value); }

        // Selection
        public void SelectRow(int rowHandle)
        {
            var g = Grid;
            if (g == null) return;
            if (!IsValidRowHandle(rowHandle)) { g.ClearSelection(); return; }
            if (!g.MultiSelect) FocusedRowHandle = rowHandle;
            g.Rows[rowHandle].Selected = true;
        }
        public void ClearSelection() { Grid?.ClearSelection(); }
        public void SelectAll() { Grid?.SelectAll(); }
        public int SelectedRowsCount { get { return Grid?.SelectedRows.Count ?? 0; } }
        public int[] GetSelectedRows()
        {
            var g = Grid;
            if (g == null) return new int[0];
            var l = new List<int>();
            foreach (DataGridViewRow r in g.SelectedRows) l.Add(r.Index);
            if (l.Count == 0 && IsValidRowHandle(focusedHandle)) l.Add(focusedHandle);
            l.Sort();
            return l.ToArray();
        }
        public void DeleteRow(int rowHandle)
        {
            object row = GetRow(rowHandle);
            if (row == null) return;
            var list = GridControl.CurrencyManager?.List;
            if (row is DataRowView drv) drv.Delete();
            else if (list != null && !list.IsFixedSize && !list.IsReadOnly) list.Remove(row);
            else return;
            GridControl.RefreshDataSource();
            RowDeleted?.Invoke(this, new RowDeletedEventArgs(rowHandle, row));
        }
        public void DeleteSelectedRows() { var rows = GetSelectedRows(); for (int i = rows.Length - 1; i >= 0; i--) DeleteRow(rows[i]); }
        public void AddNewRow()
        {
            var cm = GridControl?.CurrencyManager;
            if (cm == null) return;
            cm.AddNew();
            GridControl.RefreshDataSource();
            FocusedRowHandle = RowCount - 1;
        }
        public void MoveNext() { FocusedRowHandle = focusedHandle + 1; }
        /// <summary>
        /// Scrolls so the row becomes the first displayed one, even when it is already on screen.
        /// DevExpress scrolls only as far as needed to show the row.
        /// </summary>
        public void MakeRowVisible(int rowHandle) { if (IsValidRowHandle(rowHandle)) { try { Grid.FirstDisplayedScrollingRowIndex = rowHandle; } catch (InvalidOperationException) { } } }
        /// <summary>
        /// The invalidate argument is ignored in this stub.
        /// </summary>
        public void MakeRowVisible(int rowHandle, bool invalidate) { MakeRowVisible(rowHandle); }
        public void BestFitColumns() { var g = Grid; if (g != null && !OptionsView.ColumnAutoWidth) g.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells); }
        public void RefreshRow(int rowHandle) { if (IsValidRowHandle(rowHandle)) Grid.InvalidateRow(rowHandle); }
        public void InvalidateRow(int rowHandle) { RefreshRow(rowHandle); }
        public virtual void SaveViewInfo() { }
        public virtual void LoadViewInfo() { }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    using DevExpress.XtraGrid.Views.Base;

    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }
    public enum NewItemRowPosition { None, Top, Bottom }

    public class GridViewAppearances
    {
        public AppearanceObject ColumnFilterButton { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject FilterCloseButton { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
    }

    public class CalcPreviewTextEventArgs : EventArgs
    {
        public CalcPreviewTextEventArgs(int dataSourceIndex, int rowHandle, object row) { DataSourceRowIndex = dataSourceIndex; RowHandle = rowHandle; Row = row; }
        public int DataSourceRowIndex { get; }
        public int RowHandle { get; }
        public object Row { get; }
        public string PreviewText { get; set; } = "";
    }
    public delegate void CalcPreviewTextEventHandler(object sender, CalcPreviewTextEventArgs e);
    public class CustomRowCellEditEventArgs : EventArgs
    {
        public CustomRowCellEditEventArgs(int rowHandle, GridColumn column, RepositoryItem item) { RowHandle = rowHandle; Column = column; RepositoryItem = item; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public RepositoryItem RepositoryItem { get; set; }
    }
    public delegate void CustomRowCellEditEventHandler(object sender, CustomRowCellEditEventArgs e);

    public class GridView : ColumnView
    {
        public GridView() { }
        public GridView(GridControl grid) { grid.MainView = this; }
        /// <summary>
        /// Of these appearances, ApplyCellStyle reads only Row, EvenRow, OddRow, FocusedRow and
        /// SelectedRow. DevExpress also paints headers, panels, group rows and lines with the
        /// others.
        /// </summary>
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public string PreviewFieldName { get; set; } = "";
        public int PreviewIndent { get; set; } = -1;
        public int GroupRowHeight { get; set; } = -1;
        /// <summary>
        /// Stored only: no group row text is ever formatted with it here.
        /// </summary>
        public string GroupFormat { get; set; } = "{0}: [#image]{1} {2}";
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        /// <summary>
        /// Never raised in this stub, which has no group rows. DevExpress raises it for each group
        /// row it paints.
        /// </summary>
        public event RowObjectCustomDrawEventHandler CustomDrawGroupRow;
        /// <summary>
        /// Raised only from GetRowPreviewDisplayText; ShowPreview draws no preview here. DevExpress
        /// paints the preview text under each row when ShowPreview is set.
        /// </summary>
        public event CalcPreviewTextEventHandler CalcPreviewText;
        public event CustomRowCellEditEventHandler CustomRowCellEdit;
        public event CustomRowCellEditEventHandler CustomRowCellEditForEditing;
        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo();
            var g = Grid;
            if (g == null) return hi;
            var t = g.HitTest(pt.X, pt.Y);
            hi.HitPoint = pt;
            // Only cells, row headers, column headers and empty space are told apart here.
            // DevExpress also reports column edges, buttons, footers, the group panel and scroll
            // bars, which this stub never returns.
            if (t.Type == DataGridViewHitTestType.Cell) { hi.RowHandle = t.RowIndex; hi.Column = g.Columns[t.ColumnIndex].Tag as GridColumn; hi.HitTest = GridHitTest.RowCell; }
            else if (t.Type == DataGridViewHitTestType.RowHeader) { hi.RowHandle = t.RowIndex; hi.HitTest = GridHitTest.RowIndicator; }
            else if (t.Type == DataGridViewHitTestType.ColumnHeader) { hi.Column = g.Columns[t.ColumnIndex].Tag as GridColumn; hi.HitTest = GridHitTest.Column; }
            else if (t.Type == DataGridViewHitTestType.None) hi.HitTest = GridHitTest.EmptyRow;
            return hi;
        }
        public GridHitInfo CalcHitInfo(int x, int y) { return CalcHitInfo(new Point(x, y)); }
        /// <summary>
        /// These group methods do nothing, and GetGroupRowValue gives null. In DevExpress they
        /// expand group rows and return a group row's value.
        /// </summary>
        public void ExpandAllGroups() { }
        public void ExpandGroupRow(int rowHandle) { }
        public void SetRowExpanded(int rowHandle, bool expanded) { }
        public void SetRowExpanded(int rowHandle, bool expanded, bool recursive) { }
        public object GetGroupRowValue(int rowHandle) { return null; }
        public object GetGroupRowValue(int rowHandle, GridColumn column) { return null; }
        public string GetRowPreviewDisplayText(int rowHandle)
        {
            var e = new CalcPreviewTextEventArgs(GetDataSourceRowIndex(rowHandle), rowHandle, GetRow(rowHandle)) { PreviewText = string.IsNullOrEmpty(PreviewFieldName) ? "" : Convert.ToString(GetRowCellValue(rowHandle, PreviewFieldName)) };
            CalcPreviewText?.Invoke(this, e);
            return e.PreviewText;
        }
        internal override void ApplyCellStyle(int rowHandle, GridColumn column, DataGridViewCellStyle style)
        {
            if (OptionsView.EnableAppearanceOddRow && rowHandle % 2 == 1) Apply(Appearance.OddRow, style);
            if (OptionsView.EnableAppearanceEvenRow && rowHandle % 2 == 0) Apply(Appearance.EvenRow, style);
            Apply(Appearance.Row, style);
            base.ApplyCellStyle(rowHandle, column, style);
            if (!Appearance.FocusedRow.BackColor.IsEmpty) style.SelectionBackColor = Appearance.FocusedRow.BackColor;
            if (!Appearance.FocusedRow.ForeColor.IsEmpty) style.SelectionForeColor = Appearance.FocusedRow.ForeColor;
            if (!Appearance.SelectedRow.BackColor.IsEmpty && Appearance.FocusedRow.BackColor.IsEmpty) style.SelectionBackColor = Appearance.SelectedRow.BackColor;
        }
        private static void Apply(AppearanceObject a, DataGridViewCellStyle style)
        {
            if (!a.BackColor.IsEmpty) style.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) style.ForeColor = a.ForeColor;
            if (a.HasFont) style.Font = a.Font;
        }
        protected override void OnGridPaint(object sender, PaintEventArgs e) { }
        internal override RepositoryItem EditorItem(int rowHandle, GridColumn column, bool forEditing)
        {
            var item = column.ColumnEdit;
            if (CustomRowCellEdit != null) { var a = new CustomRowCellEditEventArgs(rowHandle, column, item); CustomRowCellEdit(this, a); item = a.RepositoryItem; }
            if (forEditing && CustomRowCellEditForEditing != null) { var a = new CustomRowCellEditEventArgs(rowHandle, column, item); CustomRowCellEditForEditing(this, a); item = a.RepositoryItem; }
            return item;
        }
    }

}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, Column, ColumnEdge, ColumnButton, ColumnFilterButton, ColumnPanel, RowCell, RowIndicator, RowGroupButton, Row, RowPreview, GroupPanel, GroupPanelColumn, Footer, EmptyRow, VScrollBar, HScrollBar }
    public class GridHitInfo
    {
        public int RowHandle { get; internal set; } = GridControl.InvalidRowHandle;
        public DevExpress.XtraGrid.Columns.GridColumn Column { get; internal set; }
        public GridHitTest HitTest { get; internal set; }
        public Point HitPoint { get; internal set; }
        public bool InRow { get { return HitTest == GridHitTest.RowCell || HitTest == GridHitTest.RowIndicator || HitTest == GridHitTest.Row || HitTest == GridHitTest.RowPreview; } }
        public bool IsValid { get { return HitTest != GridHitTest.None; } }
    }
    public class GridGroupRowInfo
    {
        public int RowHandle { get; set; }
        public string GroupText { get; set; }
        public int Level { get; set; }
        public Rectangle Bounds { get; set; }
        public object EditValue { get; set; }
        public DevExpress.XtraGrid.Columns.GridColumn Column { get; set; }
    }
}
