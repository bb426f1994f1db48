Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' A grid over one table of the project database: the rows not flagged deleted, in the columns the
''' table's MXColumns lay out (with their own cell editors). Cell edits go straight into the table,
''' which flags them for download itself; rows are added through MXTable.AddRecord and deleted by
''' flagging them Deleted, so the deletion reaches the scales too.
''' </summary>
Public Class TableEditor
    Inherits GridControl

    Private ReadOnly m_Table As MXTable
    Private m_AllowEditingPrimaryKeys As Boolean

    Public Sub New(ByVal Table As MXTable, Optional ByVal AllowCustomColumns As Boolean = True)
        m_Table = Table
        Dim Position As Integer = 0
        For Each Column As MXColumn In Table.Columns
            If Column.InternalUseOnly OrElse Column.ColumnName.StartsWith("_") Then Continue For
            Dim GridColumn As DevExpress.XtraGrid.Columns.GridColumn = Column.GridColumn
            If Column.IsCustom AndAlso Not AllowCustomColumns Then GridColumn.OptionsColumn.ReadOnly = True
            View.Columns.Add(GridColumn)
            GridColumn.VisibleIndex = Position
            Position += 1
        Next
        DataSource = New DataView(Table, "", "", DataViewRowState.CurrentRows)
        RowFilter = ""
        AllowEditingPrimaryKeys = False
    End Sub

    Public ReadOnly Property Table As MXTable
        Get
            Return m_Table
        End Get
    End Property

    ''' <summary>A DataView filter over the table's column names that narrows the rows shown, or "" for every row.</summary>
    Public WriteOnly Property RowFilter As String
        Set(value As String)
            Dim Filter As String = If(m_Table.Columns.Contains("_CF"), "_CF <> " & CInt(ChangeFlags.Deleted), "")
            If value <> "" Then Filter = If(Filter = "", value, Filter & " AND (" & value & ")")
            CType(DataSource, DataView).RowFilter = Filter
        End Set
    End Property

    Public ReadOnly Property View As GridView
        Get
            Return CType(MainView, GridView)
        End Get
    End Property

    ''' <summary>False keeps the key columns read-only (new rows get the next free key).</summary>
    Public Property AllowEditingPrimaryKeys As Boolean
        Get
            Return m_AllowEditingPrimaryKeys
        End Get
        Set(value As Boolean)
            m_AllowEditingPrimaryKeys = value
            For Each Key As String In m_Table.Index
                Dim GridColumn = View.Columns.ColumnByFieldName(Key)
                If GridColumn IsNot Nothing Then GridColumn.OptionsColumn.ReadOnly = Not value OrElse CType(m_Table.Columns(Key), MXColumn).ReadOnly
            Next
            DataSource = DataSource
        End Set
    End Property

    Public ReadOnly Property FocusedRow As DataRow
        Get
            Return View.GetDataRow(View.FocusedRowHandle)
        End Get
    End Property

    ''' <summary>
    ''' Adds a record with the given values (by column short name) and the columns' defaults for the
    ''' rest; the last key column gets the next value above the rows' highest, so the key is new.
    ''' </summary>
    Public Function AddRecord(Optional ByVal Values As Dictionary(Of String, Object) = Nothing) As DataRow
        Dim Pairs As New Dictionary(Of String, Object)
        If Values IsNot Nothing Then
            For Each Pair In Values
                Pairs(Pair.Key) = Pair.Value
            Next
        End If
        Dim Keys As List(Of MXColumn) = m_Table.Index.Select(Function(k) CType(m_Table.Columns(k), MXColumn)).ToList()
        For i As Integer = 0 To Keys.Count - 1
            Dim Key As MXColumn = Keys(i)
            If Pairs.ContainsKey(Key.ShortName) Then Continue For
            If i < Keys.Count - 1 Then
                Pairs(Key.ShortName) = Key.DefaultValue
            ElseIf Keys.Count = 1 Then
                Pairs(Key.ShortName) = m_Table.GetNextID()
            Else
                Dim Lowest As Long = 0
                Long.TryParse(Convert.ToString(Key.DefaultValue), Lowest)
                Pairs(Key.ShortName) = m_Table.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(r(Key))).Select(Function(r) CLng(r(Key))).DefaultIfEmpty(Lowest - 1).Max() + 1
            End If
        Next
        m_Table.AddRecord(Pairs, Nothing, False)
        Dim Row As DataRow
        If Keys.Count = 0 Then
            Row = m_Table.Rows(m_Table.Rows.Count - 1)
        Else
            Row = m_Table.Rows.Find(Keys.Select(Function(k) Convert.ChangeType(Pairs(k.ShortName), k.DataType)).ToArray())
        End If
        RefreshDataSource()
        Return Row
    End Function

    ''' <summary>Flags the row Deleted (it then leaves the grid and is sent as a deletion).</summary>
    Public Sub DeleteRecord(ByVal Row As DataRow)
        If Row Is Nothing Then Exit Sub
        m_Table.SetRowChangeFlag(Row, ChangeFlags.Deleted)
        RefreshDataSource()
    End Sub

End Class
