' Handles column, row and delete events for an MXTable, a DataTable subclass, and keeps related
' data consistent. Column edits are validated; on the PLU table, changes to cost price, retail
' price or margin recalculate the other two fields. After a row edit, the change is recorded, the
' row is accepted and flagged through the _CF column, and parent key values are copied down to
' child rows. RowDeleting saves a snapshot of the row and removes or unlinks its children;
' RowDeleted reads that snapshot to delete design files, raise DesignDeleted or reset stores that
' use a band. IsLoading turns off most of this work, and the m_processingRowChange and
' m_CostPriceManagementChangingFlag flags stop the handlers from re-entering themselves.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Transactions
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Database.SQLCEDatabaseFunctions
Imports log4net
Imports GalleNix
Imports DevExpress.XtraEditors


Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Snapshot of the row being deleted, keyed by column name. RowDeleting fills it while the
    ''' values can still be read, RowDeleted reads it, and both handlers clear it. Tables that
    ''' RowDeleted exits early for keep their snapshot until the next RowDeleting clears it.
    ''' </summary>
    Private ReadOnly m_RowDataBeforeDelete As New Dictionary(Of String, Object)
    Private ReadOnly m_Extensions As New Dictionary(Of String, String)
    Public Property SingleRecord As Boolean = False


    Public Property TableActions As New BindingList(Of MXAction)
    Public Property TableHeaders As New BindingList(Of MXColumn)
    Public Property Index As List(Of String) = New List(Of String)
    Public Property IndexShortNames As List(Of String) = New List(Of String)
    Public Property ShortName As String
    Public Property TableNameTranslated As String = ""

    Public Event TableChanged As TableChangedEventHandler
    Public Event ChildRowUpdated As ChildRowUpdatedEventHandler
    Public Event DesignDeleted As DesignDeletedEventHandler

    ''' <summary>
    ''' The public constructor always augments the table fields by passing True to the protected
    ''' overload.
    ''' </summary>
    Public Sub New(ByVal TableName As String)
        Me.New(TableName, True)
    End Sub

    ''' <summary>
    ''' Derived types can pass False to build the table without calling AugmentTableFields.
    ''' </summary>
    Protected Sub New(ByVal TableName As String, ByVal bAugmentTableFields As Boolean)
        MyBase.New(TableName)
        If bAugmentTableFields Then
            AugmentTableFields()
        End If
    End Sub

    ''' <summary>
    ''' The steps run in this order: GetTable builds the table from the XML, then fields are
    ''' augmented and extensions loaded, and column long names are read last.
    ''' </summary>
    Public Sub New(ByVal TableXML As XElement)
        MyBase.New()

        GetTable(TableXML)
        AugmentTableFields()
        LoadExtensions()
        GetColumnLongNames()
    End Sub
    ''' <summary>
    ''' Saves the value held before the change in m_PreviousValue. A detached row first gets
    ''' BeginEdit so it has an editable version to read from. If the row is not in the table, the
    ''' previous value becomes an empty string.
    ''' </summary>
    Private Sub MXTable_ColumnChanging(sender As Object, e As DataColumnChangeEventArgs) Handles Me.ColumnChanging
        If Not IsLoading Then
            Try
                If e.Row.RowState = DataRowState.Detached Then
                    e.Row.BeginEdit()
                End If
                m_PreviousValue = e.Row(e.Column)
            Catch ex As RowNotInTableException
                m_PreviousValue = ""
            End Try
        End If
    End Sub
    ''' <summary>
    ''' While the table is not loading, this runs price management first, then validation, then the
    ''' media type update, then marks related data as changed; a RowNotInTableException at any of
    ''' these steps is logged.
    ''' </summary>
    Private Sub MXTable_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles Me.ColumnChanged
        'Validate the value of the new value
        If Not IsLoading Then

            Try
                Dim col As MXColumn = e.Column
                Dim pv As Object = e.ProposedValue

                Dim errstr As String = ""
                ' Runs before validation because it can write the sibling price fields of the same
                ' row, and each of those writes fires this handler again.
                DoCostPriceManagement(col, e)
                ' A failed check puts the error text on the column; otherwise SetRowErrors updates
                ' the row's error state.
                If Not col.ValidateValue(pv, errstr) Then
                    e.Row.SetColumnError(col, errstr)
                Else
                    SetRowErrors(e, col)
                End If

                ' On the media table, a change to any column except MEDIA_TYPE itself recalculates
                ' the media type; failures are logged and do not stop the handler.
                If ShortName = STR_MEDIA_SHORTNAME And Not CType(e.Column, MXColumn).ShortName = "MEDIA_TYPE" Then
                    Try
                        SetRowMediaType(e.Row)
                    Catch ex As Exception
                        m_Logger.Error(ex)
                    End Try
                End If

                'First thing i need to do is determine if the row is a 'new' row. If it is then do not check it.
                If e.Row.RowState <> DataRowState.Detached Then
                    Dim c As MXColumn = CType(e.Column, MXColumn)
                    ' Only rows already in the table are handled. BFD and keyboard design id
                    ' columns mark their own related data; a keyboard id column marks the related
                    ' data of its matching design id column.
                    If c.ShortName = "BFD" Then
                        SetRelatedDataToChanged(e.Row, c)
                    ElseIf c.IsKeyboardDesignIdField Then
                        SetRelatedDataToChanged(e.Row, c)
                    ElseIf c.IsKeyboardIdField Then
                        SetRelatedDataToChanged(e.Row, GetColumn(c.GetKeyboardDesignIDFieldName))
                    End If
                End If

            Catch ex As RowNotInTableException
                m_Logger.Error(ex)
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Works only on the PLU table, and only when it is not already running. Each write to e.Row
    ''' below fires ColumnChanged again, and the flag stops those nested calls from recalculating.
    ''' The three values are read from the row after the edit has been applied.
    ''' </summary>
    Private Sub DoCostPriceManagement(ByVal Column As MXColumn, ByVal e As DataColumnChangeEventArgs)
        If ShortName = STR_PLU_SHORTNAME And Not m_CostPriceManagementChangingFlag Then
            'This is a sub that handles entreating of the P0 (cost price) and P1 (retail price) and MARG fields
            m_CostPriceManagementChangingFlag = True
            Try
            Dim costPrice As Decimal = CDec(e.Row(GetColumn(STR_ITEM_COSTPRICE_SHORTNAME)))
            Dim costPriceControl As DevExpress.XtraEditors.BaseEdit = GetColumn(STR_ITEM_COSTPRICE_SHORTNAME).EditingControl
            Dim margin As Decimal = CDec(e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)))
            Dim marginControl As DevExpress.XtraEditors.BaseEdit = GetColumn(STR_ITEM_MARGIN_SHORTNAME).EditingControl

            Dim retailPrice As Decimal = CDec(e.Row(GetColumn(STR_ITEM_RETAILPRICE_SHORTNAME)))
            Dim retailPriceControl As DevExpress.XtraEditors.BaseEdit = GetColumn(STR_ITEM_RETAILPRICE_SHORTNAME).EditingControl


            Dim val As Decimal
            Select Case Column.ShortName
                ' Example: cost 6 and retail 10 give a margin of Round((10-6)/10*100, 2) = 40.
                ' Cost 30 and retail 1 give -2900, which is stored as -999.99. A retail price of 0
                ' sets the margin to 0, and a cost price of 0 sets it to 100.
                Case STR_ITEM_COSTPRICE_SHORTNAME, STR_ITEM_RETAILPRICE_SHORTNAME

                    'If the retail price is zero set the margin to zero
                    If retailPrice = 0 Then
                        e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)) = 0D
                    Else
                        'If the cost price is 0 the margin = 100%
                        If costPrice = 0 Then e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)) = 100D
                        If costPrice <> 0 Then
                            'Calculate the new margin and round it to 2 places. Assign it to the margin cell
                            val = Math.Round((((retailPrice - costPrice) / retailPrice) * 100), 2)
                            'If the value calculated is less than -999.99 then set the margin to -999.99 otherwise set it to the calculated value
                            If Convert.ToDouble(val) <= -999.99 Then
                                e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)) = -999.99
                            Else
                                e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)) = val
                            End If
                        End If
                    End If

                ' A margin edit changes the retail price. Example: margin 40 and cost 6 give
                ' Round(100/(100-40)*6, 2) = 10. A margin of exactly 100 sets the cost price to 0,
                ' which avoids dividing by zero.
                Case STR_ITEM_MARGIN_SHORTNAME
                    'If the cost price is zero, we cant adjust the retail price, so just set margin to 100 percent
                    If costPrice = 0 Then e.Row(GetColumn(STR_ITEM_MARGIN_SHORTNAME)) = 100D
                    If costPrice <> 0 Then

                        If margin = 100 Then
                            e.Row(GetColumn(STR_ITEM_COSTPRICE_SHORTNAME)) = 0D
                        Else
                            e.Row(GetColumn(STR_ITEM_RETAILPRICE_SHORTNAME)) = Math.Round((((100 / (100 - margin)) * costPrice)), 2)
                        End If

                    End If
            End Select
            Finally
                ' The flag is cleared in Finally, so a failed conversion cannot leave price
                ' management switched off.
                m_CostPriceManagementChangingFlag = False
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Checks rows only while the table is loading, and skips deleted and detached rows. A text
    ''' value longer than the column allows is logged and cut to fit; any other invalid value is
    ''' logged at debug level and put on the row as a column error.
    ''' </summary>
    Private Sub MXTable_RowChanging(sender As Object, e As DataRowChangeEventArgs) Handles Me.RowChanging
        If IsLoading Then
            If e.Row.RowState = DataRowState.Deleted Then Exit Sub
            If e.Row.RowState = DataRowState.Detached Then Exit Sub
            For Each c As MXColumn In Me.Columns
                Dim errstr As String = "[None]"
                If c.ValidateValue(e.Row(c), errstr) = False Then
                    If TypeOf (c) Is MXColumnText Then
                        m_Logger.WarnFormat("Field {0} in {1} has an invalid value of {2} which exceeds the maximum length", c.ShortName, c.Table.TableName, e.Row(c))
                        ' Example: with MaxLength 5, "ABCDEFG" is stored as "ABCDE".
                        If e.Row(c).ToString.Length > c.MaxLength Then
                            e.Row(c) = e.Row(c).ToString.Substring(0, c.MaxLength)
                        End If
                    Else
                        m_Logger.DebugFormat("Field {0} in {1} has an invalid value of {2}", c.ShortName, c.Table.TableName, e.Row(c))
                        m_Logger.Debug("Validation error was - " & errstr)
                        e.Row.SetColumnError(c, errstr)
                    End If

                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Returns at once while loading, while already handling a row change, or while band prices are
    ''' being processed. The m_processingRowChange flag blocks the nested events raised by
    ''' AcceptChanges and by the child-row edits below.
    ''' </summary>
    Public Sub MXTable_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles MyBase.RowChanged
        If IsLoading Or m_processingRowChange Or m_processingBandPricees Then Exit Sub
        Dim OnlyRetailPriceChanged As Boolean
        Try
            m_processingRowChange = True
            Try
                If e.Row.RowState <> DataRowState.Detached Then
                    If e.Row.HasErrors Then
                        ' A row with errors has its pending edit cancelled. Exit Sub still passes
                        ' through the outer Finally, so the IMDB record is updated and the flag is
                        ' cleared.
                        e.Row.CancelEdit()
                        Exit Sub
                    Else


                        If e.Row.RowState <> DataRowState.Unchanged Then
                            ' Only rows with pending changes are recorded, get band pricing
                            ' (skipped while copying) and raise TableChanged.
                            AddChangeToChangeData(e.Row, True)

                            'When copying a record on a multi screen record, Band pricing is handled by the copy function
                            'not here.
                            If Not m_CopyingFlag Then HandleBandPricing(e.Row)

                            'This bit here is for the fact that we want to be able to change the price of an item
                            'which we cannot do if we are using local price copies
                            If ShortName = STR_PLU_SHORTNAME Then
                                ' Computed before AcceptChanges, while the row still has its
                                ' original version to compare against. The value is passed negated
                                ' to SetRowChangeFlag and is used again for PLU band children
                                ' below.
                                OnlyRetailPriceChanged = IsSomethingOtherThanPriceChanged(e.Row)
                                'We want to accept the changes, but we want to set flags so we can push prices down to the store
                                e.Row.AcceptChanges()
                                ' AcceptChanges clears the DataRow state, and the _CF change flag
                                ' set next then records that the row has changed.
                                SetRowChangeFlag(e.Row, GalrorenCol.INT_CF_CHANGED, DateTime.MinValue, True, Not OnlyRetailPriceChanged)
                            Else
                                e.Row.AcceptChanges()
                                SetRowChangeFlag(e.Row, GalrorenCol.INT_CF_CHANGED, DateTime.MinValue, True, False)
                            End If
                            RaiseEvent TableChanged()
                        End If

                    End If
                End If
            Catch ex As RowNotInTableException
                m_Logger.Error(ex)
            End Try
            ' Key values are copied to child rows only when the DataSet enforces constraints.
            If Not IsNothing(DataSet) Then
                If DataSet.EnforceConstraints Then
                    'Need to update any child records in child tables with the correct value. SQL Compact doesnt do this automatically
                    Dim ChildRowUpdatedCount As Integer
                    For Each rel As DataRelation In e.Row.Table.ChildRelations


                        'Use the local dataset to identify which rows need updating.
                        Dim ChildRowsToUpdate() As DataRow = Nothing
                        ' The parent's row state picks the version used to find its children:
                        ' Current for Unchanged or Added rows, Original for Modified rows, and
                        ' Proposed otherwise. Rows accepted above are usually Unchanged at this
                        ' point.
                        Select Case e.Row.RowState
                            Case DataRowState.Unchanged, DataRowState.Added
                                If e.Row.HasVersion(DataRowVersion.Current) Then
                                    ChildRowsToUpdate = e.Row.GetChildRows(rel.RelationName, DataRowVersion.Current)
                                End If
                            Case DataRowState.Modified
                                If e.Row.HasVersion(DataRowVersion.Original) Then
                                    ChildRowsToUpdate = e.Row.GetChildRows(rel.RelationName, DataRowVersion.Original)
                                End If
                            Case Else
                                If e.Row.HasVersion(DataRowVersion.Proposed) Then
                                    ChildRowsToUpdate = e.Row.GetChildRows(rel.RelationName, DataRowVersion.Proposed)
                                End If
                        End Select
                        If Not IsNothing(ChildRowsToUpdate) Then
                            For Each r As DataRow In ChildRowsToUpdate
                                Try
                                    If r.RowState <> DataRowState.Deleted Then
                                        Dim rowNeedsUpdate As Boolean
                                        ' A child is updated if any child key differs from the
                                        ' matching parent key. Two parent/child table pairs also
                                        ' force an update unless the parent's _CF is unchanged, in
                                        ' which case the loop moves on to the next key pair.
                                        For i As Integer = 0 To rel.ParentColumns.Count - 1
                                            If Not r.Item(rel.ChildColumns(i)).Equals(e.Row.Item(rel.ParentColumns(i))) Then
                                                rowNeedsUpdate = True
                                                Exit For
                                            End If
                                            If ShortName = STR_BARCODE_SHORTNAME And CType(rel.ChildTable, MXTable).ShortName = STR_PLU_SHORTNAME Then
                                                'Yes I know that this is not ideal but for the forseeable future it works - what would be better is to have a store parameter
                                                If CInt(e.Row.Item("_CF")) = GalrorenCol.INT_CF_UNCHANGED Then Continue For
                                                rowNeedsUpdate = True
                                                Exit For
                                            End If
                                            ' For PLU rows with PLU-in-band children, the update
                                            ' follows the value computed by
                                            ' IsSomethingOtherThanPriceChanged.
                                            If ShortName = STR_PLU_SHORTNAME And CType(rel.ChildTable, MXTable).ShortName = STR_PLU_IN_BAND_SHORTNAME Then
                                                If CInt(e.Row.Item("_CF")) = GalrorenCol.INT_CF_UNCHANGED Then Continue For
                                                rowNeedsUpdate = OnlyRetailPriceChanged
                                                Exit For
                                            End If
                                        Next


                                        If rowNeedsUpdate Then
                                            ' Parent key values are copied into the child inside
                                            ' one edit. If the copy throws, only that child's edit
                                            ' is cancelled.
                                            r.BeginEdit()
                                            For i As Integer = 0 To rel.ParentColumns.Count - 1
                                                r(rel.ChildColumns(i)) = e.Row(rel.ParentColumns(i))
                                            Next
                                            r.EndEdit()
                                        End If
                                    End If

                                Catch ex As Exception
                                    r.CancelEdit()
                                Finally
                                    ' Counts every child row handled, updated or not, across all
                                    ' relations in this call. The counter steps 0 to 5 and
                                    ' ChildRowUpdated is raised on the 6th, 12th and later rows,
                                    ' after which it restarts at 0.
                                    If ChildRowUpdatedCount = 5 Then
                                        ChildRowUpdatedCount = 0
                                        RaiseEvent ChildRowUpdated()
                                    Else
                                        ChildRowUpdatedCount += 1
                                    End If
                                End Try
                            Next
                        End If

                    Next
                End If
            End If
        Finally
            ' Runs even after an early exit or an error, so the IMDB record always matches the row
            ' and the re-entry flag is always cleared.
            SQLCEDatabaseFunctions.AddUpdateIMDB_RECORDS(Me, e.Row)
            m_processingRowChange = False
        End Try
    End Sub
    ''' <summary>
    ''' A change is recorded only when the owning DataSet is an MXDatabase that is not in import
    ''' mode; in every other case nothing is recorded.
    ''' </summary>
    Private Sub AddChangeToChangeData(ByVal Row As DataRow, ByVal CompareVersions As Boolean)
        If TypeOf (Me.DataSet) Is MXDatabase Then
            Dim db As MXDatabase = Me.DataSet
            If db.ImportMode = False Then ChangeDataManagement.AddChange(Row, CompareVersions)
        End If
    End Sub

#Region "Delete Records"

    ''' <summary>
    ''' Saves every column value before the row becomes unreadable. Because the loop casts each
    ''' column to MXColumn, every column must be one.
    ''' </summary>
    Private Sub MXTable_RowDeleting(sender As Object, e As DataRowChangeEventArgs) Handles Me.RowDeleting
        m_RowDataBeforeDelete.Clear()
        For Each col As MXColumn In Me.Columns
            m_RowDataBeforeDelete.Add(col.ColumnName, e.Row(col))
        Next
        'Delete any child rows
        For Each rel As DataRelation In e.Row.Table.ChildRelations
            ' If any child column of the relation is in the child table's Index list, the child
            ' rows are deleted. Otherwise their link columns are set back to their default values,
            ' and a child whose reset fails has its edit cancelled.
            Dim ChildRowsToDelete() As DataRow = e.Row.GetChildRows(rel.RelationName)
            Dim DeleteRows = False
            For Each c As DataColumn In rel.ChildColumns
                If CType(rel.ChildTable, MXTable).Index.Contains(c.ColumnName) Then
                    DeleteRows = True
                    Exit For
                End If
            Next
            For Each r As DataRow In ChildRowsToDelete
                If DeleteRows Then
                    r.Delete()
                Else
                    Try
                        r.BeginEdit()
                        For Each c As DataColumn In rel.ChildColumns
                            r(c) = c.DefaultValue
                        Next
                        r.EndEdit()
                    Catch ex As Exception
                        r.CancelEdit()
                    End Try
                End If
            Next

        Next
        ' Removes the IMDB record of the row after its children have been handled.
        DeleteIMDB_RECORDRow(Me, e.Row)
    End Sub
    ''' <summary>
    ''' Works out the file and ID from the saved snapshot according to the table. Tables not listed
    ''' exit without accepting the deletion or raising TableChanged.
    ''' </summary>
    Private Sub MXTable_RowDeleted(sender As Object, e As DataRowChangeEventArgs) Handles Me.RowDeleted
        Dim projectDatabase As MXDatabase = Me.DataSet
        Dim dType As DesignDeletedEventArgs.DesignTypeEnum
        Dim FileFieldName As String = Nothing
        Dim FileName As String = Nothing
        Dim IDFieldName As String = Nothing
        ' Assigning Nothing to an Integer gives 0.
        Dim ID As Integer = Nothing


        Select Case Me.ShortName
            Case STR_MEDIA_SHORTNAME
                FileFieldName = GetColumnLongName("MSFNAME")
                ' The media file name is taken as stored, without adding a folder location.
                FileName = m_RowDataBeforeDelete.Item(FileFieldName)
            Case STR_LABEL_FORMAT_SHORTNAME
                dType = DesignDeletedEventArgs.DesignTypeEnum.LabelDesign
                IDFieldName = GetColumnLongName("PFID")
                FileFieldName = GetColumnLongName("CLOBFILE")
                ID = m_RowDataBeforeDelete.Item(IDFieldName)
                ' Label and keyboard design files are found by combining the project's design
                ' folder with the stored file name.
                FileName = Path.Combine(projectDatabase.LabelDesignLocation, CStr(m_RowDataBeforeDelete.Item(FileFieldName)))

            Case STR_KEYBOARD_SHORTNAME
                dType = DesignDeletedEventArgs.DesignTypeEnum.KeyboardDesign
                IDFieldName = GetColumnLongName("KID")
                FileFieldName = GetColumnLongName("CLOB")
                ID = CInt(m_RowDataBeforeDelete.Item(IDFieldName))
                FileName = Path.Combine(projectDatabase.KeyboardDesignLocation, CStr(m_RowDataBeforeDelete.Item(FileFieldName)))
            Case STR_BAND_SHORTNAME
                'If the band ID is zero, dont allow the delete - reject the changes
                IDFieldName = GetColumnLongName("BANDID")
                ID = m_RowDataBeforeDelete.Item(IDFieldName)
                ' A band with a nonzero ID is removed from every store that uses it as a price
                ' basis, and those stores' networks are marked for a full refresh. Band 0 has its
                ' deletion rejected, which puts the row back. Bands never set FileFieldName, so no
                ' file is deleted for them.
                If Not ID = 0 Then
                    'If there are stores that are using this band as a price basis, set it to 0
                    Dim stores = GetStores(Nothing)
                    For Each s In stores
                        If s.Band = ID Then
                            m_Logger.TraceFormat("Setting band for Store {0} to 0 as the band has been deleted", s.ID)
                            s.Band = 0
                            SQLCEDatabaseFunctions.AddUpdateStore(s)
                            SQLCEDatabaseFunctions.MarkAllNetworksInStoreForFullRefresh(s.ID)
                        End If
                    Next
                Else
                    'Reject the changes
                    e.Row.RejectChanges()
                End If
            Case Else
                Exit Sub
        End Select
        If Not FileFieldName Is Nothing Then
            DeleteFile(FileName)
            ' Media rows leave dType unset, so only label and keyboard deletions raise
            ' DesignDeleted.
            If Not dType = Nothing Then RaiseEvent DesignDeleted(Me, New DesignDeletedEventArgs(dType, ID))
        End If

        ' Commits the deletion, which detaches the row. A band row restored by RejectChanges is
        ' left as it is.
        If Not e.Row.RowState = DataRowState.Detached Then e.Row.AcceptChanges()
        m_RowDataBeforeDelete.Clear()
        RaiseEvent TableChanged()

    End Sub

#End Region

End Class
