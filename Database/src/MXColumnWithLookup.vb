' Builds the DevExpress lookup editors for a column whose value is picked from a list, and keeps
' each list narrowed to the rows that fit the current record. createControl picks one of three
' setups. Enumeration columns bind their Flags list. Reference table LFMT binds a computed
' label-format list. Other columns with a parent table bind a DataView of the reference table,
' often pre-filtered by reference table. Afterwards, the shared grid handlers and the form
' BindingContextChanged handler call setFilter on lookup columns with the current row, so each
' editor's source is re-filtered by that row's key values. Grid cells not being edited show a
' marker text, which Grid_CustomColumnDisplayText replaces by filtering and searching the view.
' State shared across instances is the per-grid last row handle and the cached message category
' column name.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports com.galroren.mx.database.utils

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.Common
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data

''' <summary>
''' Subclasses get editors through the two create overrides. The public shared Grid_ handlers are
''' meant to be subscribed on a GridView, and they act on every MXColumnWithLookup column of that
''' grid's bound table.
''' </summary>
Public MustInherit Class MXColumnWithLookup
    Inherits MXColumn

    ''' <summary>
    ''' Placeholder display text for filtered grid lookups while the user is not inside the editor.
    ''' Grid_CustomColumnDisplayText compares against this exact string, so no real display text may
    ''' ever equal it.
    ''' </summary>
    Private Const PROCESS_COLUMN_DISPLAY_TEXT_MARKER As String = "------------------------------------------"
    ''' <summary>
    ''' Maps the window handle of each GridControl to the row handle last used for filtering it, so
    ''' SetRelatedDataFilters can skip repeated calls for the same row. Entries are only added or
    ''' overwritten, never removed, and the map is shared by every grid.
    ''' </summary>
    Private Shared ReadOnly m_gridCurrentRowHandles As Dictionary(Of IntPtr, Integer) = New Dictionary(Of IntPtr, Integer)
    ''' <summary>
    ''' One logger shared by all lookup columns.
    ''' </summary>
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXColumnWithLookup))
    ''' <summary>
    ''' Cached name of the reference-table column whose short name is STTID. It is shared, so
    ''' whichever instance first calls getMessageCategoryColumn fixes the value for all instances.
    ''' </summary>
    Private Shared m_MessageTableCategoryColumn As String = Nothing
    ''' <summary>
    ''' True between the editor's Enter and Leave events. It is wired only for grid lookups that
    ''' have a related-table filter, and it decides between the real display text and the marker.
    ''' </summary>
    Private m_userWithinControl As Boolean = False


    Protected Sub New()
    End Sub

    Protected Sub New(fieldName As String, dataType As Type, drifaceType As DrifaceTypeEnum, TranslateColumnName As Boolean)
        MyBase.New(fieldName, dataType, drifaceType, TranslateColumnName)
    End Sub

    ''' <summary>
    ''' Copy constructor; m_userWithinControl is not assigned here, so a copy starts with it False.
    ''' </summary>
    Protected Sub New(source As MXColumnWithLookup)
        MyBase.New(source)
    End Sub

    ''' <summary>
    ''' Grid-cell editor. The ByRef binding-change flag is ignored, because a repository item has no
    ''' BindingContext of its own. The result is Nothing when no setup path in createControl
    ''' matches.
    ''' </summary>
    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim bAddBindingChangeEvent As Boolean = False
        Return createControl(True, bAddBindingChangeEvent, New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
    End Function

    ''' <summary>
    ''' Form editor. Setup is applied directly to the new control's own Properties. The created
    ''' control is discarded when setup returns Nothing.
    ''' </summary>
    Protected Overrides Function createEditingControl() As BaseEdit
        Dim bAddBindingChangeEvent As Boolean = False
        Dim oCtrl As DevExpress.XtraEditors.LookUpEdit = New DevExpress.XtraEditors.LookUpEdit
        Dim repositoryItem As RepositoryItem = createControl(False, bAddBindingChangeEvent, oCtrl.Properties)
        If repositoryItem Is Nothing Then Return Nothing
        ' setupLookupTable asks for this only for non-grid editors whose key sits after other
        ' index columns. The filter can then be applied once the control is bound to a row.
        If (bAddBindingChangeEvent) Then
            AddHandler oCtrl.BindingContextChanged, AddressOf Control_BindingContextChanged
        End If
        Return oCtrl
    End Function

    ''' <summary>
    ''' The branches are tested in order, so an enumeration column takes the flag path even when its
    ''' reference table is LFMT. The foreign-key path runs only when ConstrainForeignKeys is True
    ''' and ParentTable is not empty; otherwise the result is Nothing.
    ''' </summary>
    Private Function createControl(bInGrid As Boolean, ByRef bAddBindingChangeEvent As Boolean, RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit) As RepositoryItem

        Dim result As RepositoryItem = Nothing

        If isEnumeration() Then
            result = setupEnumeration(RepositoryItem, Flags)
        ElseIf ReferenceTable IsNot Nothing AndAlso ReferenceTable.ShortName = "LFMT" Then
            result = setupLabelFormatLookupTable(RepositoryItem)
        ElseIf ConstrainForeignKeys And (Me.ParentTable <> "") Then
            With RepositoryItem
                .Name = Me.ShortName
                .Tag = Me.ColumnName
                ' A provisional sort column; SetUiPropertiesLookup replaces it with the first
                ' non-key display column when there is one.
                .SortColumnIndex = 1
                ' These handlers are attached before setupLookupTable runs, so they stay on the
                ' item even if that call returns Nothing.
                AddHandler .EditValueChanging, AddressOf LookUpEdit_EditValueChanging
                AddHandler .EditValueChanged, AddressOf LookUpEdit_EditValueChanged

                AddHandler .ButtonClick, AddressOf LookupEdit_ButtonClick

            End With
            result = setupLookupTable(RepositoryItem, bInGrid, bAddBindingChangeEvent)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Rebuilds the label list every time the popup opens, so it follows the current
    ''' reference-table rows and the database scale type and version at that moment.
    ''' </summary>
    Private Sub LookupEdit_QueryPopUp(sender As Object, e As CancelEventArgs)
        Dim LookupEdit As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)

        LookupEdit.Properties.DataSource = GetListOfLabels()
    End Sub

    ''' <summary>
    ''' Produces the label-format choices. It takes every reference-table row as (PFID, DESC), then
    ''' appends built-in entries that depend on scale type and version. For example, with the second
    ''' series string at version 9010000, the two nutrition entries are added after the table rows.
    ''' </summary>
    Private Function GetListOfLabels() As BindingList(Of LabelFormat)
        Const LABEL_FORMAT_RECEIPT_PFID As Integer = 100
        Const LABEL_FORMAT_RECEIVED_ON_ACCOUNT_SLIP As Integer = 101
        Const LABEL_FORMAT_ACCOUNT_SLIP As Integer = 102
        Const LABEL_FORMAT_REFUND_SLIP As Integer = 103
        Const LABEL_FORMAT_NO_SALE_SLIP As Integer = 104
        Const LABEL_FORMAT_FLOAT_SLIP As Integer = 105
        Const LABEL_FORMAT_PICK_UP_SLIP As Integer = 106
        Const LABEL_FORMAT_PAID_OUT_SLIP As Integer = 107
        Const LABEL_FORMAT_STOCK_SLIP As Integer = 108
        Const LABEL_FORMAT_STOCK_RECEIPT_NO_PRICE As Integer = 109
        Const LABEL_FORMAT_STOCK_RECEIPT_PRICE As Integer = 110
        Const LABEL_FORMAT_SUBTOTAL_SUMMARY_RECEIPT As Integer = 112
        Const LABEL_FORMAT_SUBTOTAL_ITEMISED_RECEIPT As Integer = 113
        Const LABEL_FORMAT_TALON As Integer = 114
        Const LABEL_FORMAT_PREWEIGH_SLIP As Integer = 115
        Const LABEL_FORMAT_CONTROL_RECEIPT As Integer = 116
        Const LABEL_FORMAT_STOCK_LABEL As Integer = 117
        Const LABEL_FORMAT_USA_NUTRI_LABEL_0_DEGREE As Integer = 118
        Const LABEL_FORMAT_XS_US_NUTRI_LABEL_0 As Integer = 100
        Const LABEL_FORMAT_XS_US_NUTRI_LABEL_180 As Integer = 101

        Dim colPfid, colDesc As String
        ' GetColumnLongName turns the short names into the real column names used to index each
        ' DataRow.
        colPfid = m_ReferenceTable.GetColumnLongName("PFID")
        colDesc = m_ReferenceTable.GetColumnLongName("DESC")
        ' Upper-casing makes the series comparisons case-insensitive. Table.DataSet must be an
        ' MXDatabase, or the CType throws.
        Dim pm60TypeFilter As String = CType(Table.DataSet, MXDatabase).ScaleType.ToUpperInvariant()
        Dim pm60VersionFilter As Integer = CType(Table.DataSet, MXDatabase).VersionNumber
        Dim toDisplayList As New BindingList(Of LabelFormat)

        For Each row As DataRow In ReferenceTable.Rows
            ' CInt throws if a PFID cell is DBNull, and the exception is not caught here.
            toDisplayList.Add(New LabelFormat(CInt(row(colPfid)), row(colDesc).ToString))
        Next

        ' The version is compared as a plain integer. For example, 5009999 adds nothing and
        ' 5010000 adds entries.
        If (pm60TypeFilter = "XM SERIES") AndAlso pm60VersionFilter >= 5010000 Then
            ' Columns whose short name starts with PFID or XM.GENERAL.ADDLABEL get only the
            ' nutrition entry below. All other columns of this series also get the full set of
            ' slip and receipt formats.
            If Not ShortName.ToUpperInvariant.StartsWith("PFID") AndAlso Not ShortName.ToUpperInvariant.StartsWith("XM.GENERAL.ADDLABEL") Then
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_RECEIPT_PFID, Localisation.Translate.GetScreenText("Receipt")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_RECEIVED_ON_ACCOUNT_SLIP, Localisation.Translate.GetScreenText("Received on Account Slip")))

                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_ACCOUNT_SLIP, Localisation.Translate.GetScreenText("Account Slip")))

                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_REFUND_SLIP, Localisation.Translate.GetScreenText("Refund Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_NO_SALE_SLIP, Localisation.Translate.GetScreenText("No Sale Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_FLOAT_SLIP, Localisation.Translate.GetScreenText("Float Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_PICK_UP_SLIP, Localisation.Translate.GetScreenText("Pick Up Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_PAID_OUT_SLIP, Localisation.Translate.GetScreenText("Paid Out Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_STOCK_SLIP, Localisation.Translate.GetScreenText("Stock Slip")))

                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_STOCK_RECEIPT_NO_PRICE, Localisation.Translate.GetScreenText("Stock Receipt No Price")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_STOCK_RECEIPT_PRICE, Localisation.Translate.GetScreenText("Stock Receipt Pr")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_SUBTOTAL_SUMMARY_RECEIPT, Localisation.Translate.GetScreenText("Subtotal Summary Receipt")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_SUBTOTAL_ITEMISED_RECEIPT, Localisation.Translate.GetScreenText("Subtotal Itemised Receipt")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_TALON, Localisation.Translate.GetScreenText("Talon")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_PREWEIGH_SLIP, Localisation.Translate.GetScreenText("Pre-weigh Slip")))
                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_CONTROL_RECEIPT, Localisation.Translate.GetScreenText("Control Receipt")))

                toDisplayList.Add(New LabelFormat(LABEL_FORMAT_STOCK_LABEL, Localisation.Translate.GetScreenText("Stock Label")))
            End If
            ' Added for every column in this branch, whatever the short-name test gave.
            toDisplayList.Add(New LabelFormat(LABEL_FORMAT_USA_NUTRI_LABEL_0_DEGREE, Localisation.Translate.GetScreenText("USA Nutri Label 0 degree")))
        ElseIf (pm60TypeFilter = "XS SERIES") AndAlso pm60VersionFilter >= 9010000 Then
            toDisplayList.Add(New LabelFormat(LABEL_FORMAT_XS_US_NUTRI_LABEL_0, Localisation.Translate.GetScreenText("US Nutri Label 0")))
            toDisplayList.Add(New LabelFormat(LABEL_FORMAT_XS_US_NUTRI_LABEL_180, Localisation.Translate.GetScreenText("US Nutri Label 180")))
        End If

        Return toDisplayList
    End Function

    ''' <summary>
    ''' The property names are bound by string through ValueMember "LabelFormat" and DisplayMember
    ''' "Description" in SetUiPropertiesLabelFormat, so renaming them breaks the binding.
    ''' </summary>
    Private Class LabelFormat
        Public Property LabelFormat() As Long
        Public Property Description() As String

        Sub New(LabelFormat As Long, Description As String)
            Me.LabelFormat = LabelFormat
            Me.Description = Description
        End Sub
    End Class

    ''' <summary>
    ''' The flag list is wrapped in a BindingSource. setFilter filters through its Filter property,
    ''' and Editor_GetNotInListValue recognises this exact shape to read flag names.
    ''' </summary>
    Private Function setupEnumeration(RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit, ByVal valueList As BindingList(Of MXFlag)) As RepositoryItem

        ' UI setup runs first, so the AutoFilter search mode set below replaces the AutoComplete
        ' mode chosen there.
        SetUiPropertiesEnum(RepositoryItem)
        Dim dataSource As New BindingSource
        dataSource.DataSource = valueList
        RepositoryItem.DataSource = dataSource

        With RepositoryItem
            .Name = Me.ShortName
            .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
            AddHandler .EditValueChanging, AddressOf LookUpEdit_EditValueChanging
            AddHandler .ButtonClick, AddressOf LookupEdit_ButtonClick
        End With
        Return RepositoryItem

    End Function

    ''' <summary>
    ''' The list is computed once here and again on every popup through QueryPopUp. As in
    ''' setupEnumeration, the SearchMode set below overrides the one set in
    ''' SetUiPropertiesLabelFormat.
    ''' </summary>
    Private Function setupLabelFormatLookupTable(RepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit) As RepositoryItem

        RepositoryItem.DataSource = GetListOfLabels()


        SetUiPropertiesLabelFormat(RepositoryItem)

        With RepositoryItem
            .Name = Me.ShortName
            .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
            AddHandler .EditValueChanging, AddressOf LookUpEdit_EditValueChanging
            AddHandler .ButtonClick, AddressOf LookupEdit_ButtonClick
            AddHandler .QueryPopUp, AddressOf LookupEdit_QueryPopUp

        End With
        Return RepositoryItem

    End Function

    ''' <summary>
    ''' Column setup for flag lists, bound by the property names ID and Name.
    ''' </summary>
    Private Sub SetUiPropertiesEnum(repositoryItem As RepositoryItemLookUpEdit)

        With repositoryItem
            .NullText = ""
            .TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            .ValueMember = "ID"
            .DisplayMember = "Name"
            .HighlightedItemStyle = HighlightStyle.Standard
            'support of PM60 defgault value.
            .Buttons.Add(New EditorButton(ButtonPredefines.Down, Localisation.Translate.GetScreenText("Reset")))

            Dim columns As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection = .Columns
            columns.Add(New LookUpColumnInfo("ID", Localisation.Translate.GetScreenText("ID")))
            columns.Add(New LookUpColumnInfo("Name", Localisation.Translate.GetScreenText("Name")))
            ' The list is sorted by ID ascending.
            columns.Item(0).SortOrder = ColumnSortOrder.Ascending
            .BestFitMode = BestFitMode.BestFitResizePopup
            ' Index 1 is the Name column, so typed text is matched against names.
            .AutoSearchColumnIndex = 1
            .SearchMode = SearchMode.AutoComplete

            ' lookup table setup
            AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayText
            AddHandler .GetNotInListValue, AddressOf Editor_GetNotInListValue
        End With


    End Sub

    ''' <summary>
    ''' Same layout as the flag lists, but over LabelFormat items, sorted by description.
    ''' </summary>
    Private Sub SetUiPropertiesLabelFormat(repositoryItem As RepositoryItemLookUpEdit)

        With repositoryItem
            .NullText = ""
            .TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
            .ValueMember = "LabelFormat"
            .DisplayMember = "Description"
            .HighlightedItemStyle = HighlightStyle.Standard
            'support of PM60 defgault value.
            .Buttons.Add(New EditorButton(ButtonPredefines.Down, Localisation.Translate.GetScreenText("Reset")))

            Dim columns As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection = .Columns
            columns.Add(New LookUpColumnInfo("LabelFormat", Localisation.Translate.GetScreenText("Label Format")))
            columns.Add(New LookUpColumnInfo("Description", Localisation.Translate.GetScreenText("Description")))
            columns.Item(1).SortOrder = ColumnSortOrder.Ascending
            ' The editor-level sort index is set to the Description column's visible position as
            ' well as the column's own sort order.
            .SortColumnIndex = .Columns.VisibleIndexOf(columns.Item(1)) 'set sort for editor properties
            .BestFitMode = BestFitMode.BestFitResizePopup
            .AutoSearchColumnIndex = 1
            .SearchMode = SearchMode.AutoComplete

            ' lookup table setup
            AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayText
            AddHandler .GetNotInListValue, AddressOf Editor_GetNotInListValue
        End With


    End Sub

    ''' <summary>
    ''' Picks the key column and the display columns for a reference-table lookup. It returns
    ''' Nothing when there is no reference table or when the reference table has no index columns.
    ''' ByRef bAddBindingChangeEvent is always reset first, then set True only for form editors that
    ''' need related-row filtering.
    ''' </summary>
    Private Function setupLookupTable(ByVal editorProperties As RepositoryItemLookUpEdit, ByVal bInGrid As Boolean, ByRef bAddBindingChangeEvent As Boolean) As RepositoryItemLookUpEdit

        bAddBindingChangeEvent = False
        Dim refTable As MXTable = ReferenceTable()
        If IsNothing(refTable) Then
            Return Nothing
        End If
        If refTable.Index.Count <= 0 Then Return Nothing


        Dim TargetTableAndColumn As MXColumn
        ' Deferred LINQ query: it is evaluated only when SetUiPropertiesLookup enumerates it.
        Dim LookupNameColumn As IEnumerable(Of MXColumn) = From cols As MXColumn In refTable.Columns
                                                                Where cols.DisplayField
                                                                Select cols

        TargetTableAndColumn = refTable.Columns(ColumnName)
        ' A same-named column missing from the reference table, or a lookup into this column's own
        ' table, falls back to a key chosen by the reference table's short name.
        If TargetTableAndColumn Is Nothing OrElse refTable Is Table Then
            ' we may be looking up a child table.. there is no obvious key... so skip over the first few
            ' to get to a real key.
            Select Case refTable.ShortName
                Case "TCBA"
                    ' Uses the second index column. Setting LookupNameColumn to Nothing makes the
                    ' key the only displayed column.
                    TargetTableAndColumn = refTable.Columns(refTable.Index(1))
                    ' With no display fields, SetUiPropertiesLookup attaches the one-column
                    ' display-text handler.
                    LookupNameColumn = Nothing
                Case "THEME"

                    TargetTableAndColumn = refTable.Columns(refTable.GetColumnLongName("SEC"))
                    LookupNameColumn = Nothing
                Case "MSG"
                    'support for message Category
                    TargetTableAndColumn = refTable.Columns(refTable.GetColumnLongName("STRID"))
                Case "DKYB_SK"
                    TargetTableAndColumn = refTable.Columns(refTable.GetColumnLongName("KID_SK"))
                Case Else
                    ' Default: the first index column of the reference table.
                    TargetTableAndColumn = refTable.Columns(refTable.Index(0))
            End Select

        End If


        Dim relatedTableFilterAdded As Boolean = False

        ' does the referenceTable have a FK to another table? if yes then add a filter on that FK into this LOOKUP
        ' so that only values which reference the parent entity's PK are seen in this LOOKUP.

        Dim closestReferencedTable As MXTable = getReferencedTable(False)
        Dim pk_index As Integer = -1

        ' pk_index is the key column's position in the index of the closest referenced table; -1
        ' means not found.
        pk_index = closestReferencedTable.Index.IndexOf(TargetTableAndColumn.ColumnName)

        ' A position above 0 means index columns precede the key and can be used as a filter. For
        ' example, with index (A, B, K) and key K, pk_index is 2, so filtering is set up. MSG
        ' parents are always treated as filtered.
        If pk_index > 0 OrElse (ParentTable.ToUpperInvariant.Equals("MSG")) Then
            'support of message without keys

            If bInGrid Then ' filter

                ' Enter and Leave track whether the user is inside the cell editor, which decides
                ' between real text and the marker.
                AddHandler editorProperties.Enter, AddressOf Control_Entered
                AddHandler editorProperties.Leave, AddressOf Control_Left

            Else
                'we do not do filtering for screen
                bAddBindingChangeEvent = True

            End If
            relatedTableFilterAdded = True

        End If

        ' relatedTableFilterAdded selects the marker display-text handler for grid editors.
        SetUiPropertiesLookup(TargetTableAndColumn, LookupNameColumn, editorProperties, bInGrid, relatedTableFilterAdded)
        Return editorProperties


    End Function


    ''' <summary>
    ''' Fills a lookup editor from a view of m_ReferenceTable. The view is narrowed for some
    ''' reference tables and, for the DKYB lookup, for some scale types. The method then adds
    ''' buttons, value and display members and popup columns, and picks the display-text handler.
    ''' </summary>
    Private Sub SetUiPropertiesLookup(ColumnKey As MXColumn,
                                        DisplayFields As IEnumerable(Of MXColumn),
                                        repositoryItem As RepositoryItemLookUpEdit, ByVal bInGrid As Boolean,
                                        ByVal relatedTableFilterAdded As Boolean)

        If m_ReferenceTable Is Nothing Then Throw New ApplicationException("Unexpected null referenced table when setting up value lookup")

        Dim LookUpcolView As New DataView(m_ReferenceTable)
        Dim DisplayFieldNum As Integer = 0
        Dim pm60TypeFilter As String = CType(Table.DataSet, MXDatabase).ScaleType.ToUpperInvariant()
        Dim pm60VersionFilter As Integer = CType(Table.DataSet, MXDatabase).VersionNumber


        ' ToTable(True, key) keeps only distinct key values, so a THEME lookup lists each key
        ' once. Because it is a detached copy, new rows appear only when the popup handler
        ' rebuilds it.
        If m_ReferenceTable.ShortName = "THEME" Then
            Using themeView As New DataView(ReferenceTable)
                LookUpcolView = New DataView(themeView.ToTable(True, ColumnKey.ColumnName))
            End Using

        End If

        If m_ReferenceTable.ShortName = "MMG" Then
            'Exclude any product range.
            Dim mmgView As New DataView(m_ReferenceTable)
            ' The filter text is "[_CF] <> n", where n is INT_CF_DELETED, so rows carrying that
            ' value are left out.
            mmgView.RowFilter = String.Format("[{0}] <> {1}", "_CF", GalrorenCol.INT_CF_DELETED)
            LookUpcolView = mmgView
        End If

        ' Applies only when this column has a known MediaUsage. It keeps reference rows whose MEU1
        ' column equals that usage's integer value.
        If GalrorenCol.MediaUsageEnum.unknown <> Me.MediaUsage AndAlso m_ReferenceTable.ShortName = "MEDIA" Then
            'Barcode in PLU Filtering for side and orientation

            If CType(Table, MXTable).ShortName.ToLowerInvariant <> "pluicons" Then ' do not confuse Icon table whith real PLU table
                ' If no reference column has short name MEU1, the result is Nothing and the view
                ' stays unfiltered.
                Dim columnKey2Filter As String = (From cols As MXColumn In m_ReferenceTable.Columns
                                                                 Where cols.ShortName = "MEU1"
                                                                 Select cols.ColumnName).FirstOrDefault

                If Not columnKey2Filter Is Nothing AndAlso columnKey2Filter <> "" Then

                    Dim LookUpcolNoDeleted As New DataView(m_ReferenceTable)
                    LookUpcolNoDeleted.RowFilter = String.Format("[{0}] = {1}", columnKey2Filter, CType(Me.MediaUsage, Int32))
                    LookUpcolView = LookUpcolNoDeleted
                    m_Logger.DebugFormat("filtering column={0} to media usage={1}", ShortName, CType(Me.MediaUsage, Int32))
                End If
            End If


        End If
        ' For two of the series strings, keyboard-design lookups keep only rows whose KTY column
        ' equals the type derived from this column's short name. Short names not listed leave the
        ' type at 0.
        If m_ReferenceTable.ShortName = "DKYB" Then
            'Keyboard ID lookup filtering for PM60 1310 or 1200
            If (pm60TypeFilter = "XM SERIES" OrElse pm60TypeFilter = "XT SERIES") Then
                Dim columnKeyTY As String = (From cols As MXColumn In m_ReferenceTable.Columns
                                                                 Where cols.ShortName = "KTY"
                                                                 Select cols.ColumnName).FirstOrDefault
                Dim KBTypeValue As Integer = 0
                Select Case m_ShortName
                    Case "KDIDP"
                        KBTypeValue = GalrorenCol.KBType.Parked
                    Case "KDIDF"
                        KBTypeValue = GalrorenCol.KBType.FunctionKeyboard
                    Case "KDIDD"
                        KBTypeValue = GalrorenCol.KBType.DepartmentKeyboard
                    Case "KDIDO"
                        KBTypeValue = GalrorenCol.KBType.Option
                    Case "KDIDPAY"
                        KBTypeValue = GalrorenCol.KBType.Payment
                    Case "KDIDU"
                        KBTypeValue = GalrorenCol.KBType.UserDefinedFunction
                    Case "KDIDP2"
                        KBTypeValue = GalrorenCol.KBType.Parked
                End Select

                Dim LookUpcolKBType As New DataView(m_ReferenceTable)
                LookUpcolKBType.RowFilter = String.Format("[{0}] = {1}", columnKeyTY, KBTypeValue)
                LookUpcolView = LookUpcolKBType

                ' Jumps past the block for the third series, straight to the shared display-column
                ' code.
                GoTo PostSwitch
            End If
        End If
        ' For the third series, only KDIDD and KDIDTK map to a keyboard type; any other short name
        ' filters on KTY = 0.
        If m_ReferenceTable.ShortName = "DKYB" AndAlso pm60TypeFilter = "XS SERIES" Then
            Dim columnKeyTY As String = (From cols As MXColumn In m_ReferenceTable.Columns
                                                             Where cols.ShortName = "KTY"
                                                             Select cols.ColumnName).FirstOrDefault
            Dim KBTypeValue As Integer = 0
            Select Case m_ShortName
                Case "KDIDD"
                    KBTypeValue = GalrorenCol.KBType.SelectKeyboard
                Case "KDIDTK"
                    KBTypeValue = GalrorenCol.KBType.TenkeyKeyboard

            End Select

            Dim LookUpcolKBType As New DataView(m_ReferenceTable)
            LookUpcolKBType.RowFilter = String.Format("[{0}] = {1}", columnKeyTY, KBTypeValue)
            LookUpcolView = LookUpcolKBType
        End If
PostSwitch:

        ' DisplayFieldNum counts display fields other than the key. For example, display fields
        ' {key, Desc} give 1, {Desc, Name} give 2, and Nothing gives 0, so the key is shown as the
        ' display text.
        If Not DisplayFields Is Nothing Then
            If DisplayFields.Contains(ColumnKey) Then
                DisplayFieldNum = DisplayFields.Count - 1
            Else
                DisplayFieldNum = DisplayFields.Count
            End If
        End If

        With repositoryItem
            .NullText = ""

            ' A Down-kind button, handled by LookupEdit_ButtonClick as a reset request.
            .Buttons.Add(New EditorButton(ButtonPredefines.Down, Localisation.Translate.GetScreenText("Reset")))
            If Common.AllowSecondaryDataEditing Then
                ' add the '...' buttons to the Lookup field - allowing immediate access to the underlying table
                Select Case m_ReferenceTable.ShortName
                    Case "DKYB", "LFMT", "MEDIA", "DKYB_SK"
                        'Do not add the "..." button.
                    Case Else
                        ' AndAlso binds tighter than Or, so each line is one pair of table name
                        ' and user right. The button appears when any pair matches.
                        If m_ReferenceTable.ShortName = "BCODE" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.BarcodeEditor) Or
                                m_ReferenceTable.ShortName = "DEPT" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.DepartmentEditor) Or
                                m_ReferenceTable.ShortName = "DISC" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.DiscountEditor) Or
                                m_ReferenceTable.ShortName = "MMG" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.MixAndMatchEditor) Or
                                m_ReferenceTable.ShortName = "MSG" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.MessageEditor) Or
                                m_ReferenceTable.ShortName = "ORL" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.OperatorEditor) Or
                                m_ReferenceTable.ShortName = "PLUGRP" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.GroupEditor) Or
                                m_ReferenceTable.ShortName = "TAX" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TaxRateEditor) Or
                                m_ReferenceTable.ShortName = "PRND" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.PrintDataEditor) Or
                                m_ReferenceTable.ShortName = "NOMWGHT" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.NominalWeightEditor) Or
                                m_ReferenceTable.ShortName = "SURC" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.SurchargeEditor) Or
                                m_ReferenceTable.ShortName = "TCBA" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TraceSchemeEditor) Or
                                m_ReferenceTable.ShortName = "TCIB" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TraceSchemeEditor) Or
                                m_ReferenceTable.ShortName = "TMPRD" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TimePeriodEditor) Or
                                m_ReferenceTable.ShortName = "CONT" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.ContainerEditor) Or
                                m_ReferenceTable.ShortName = "IVCHR" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.InformationVoucherEditor) Or
                                m_ReferenceTable.ShortName = "PVCHR" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.PromotionVoucherEditor) Or
                                m_ReferenceTable.ShortName = "TRATT" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TraceSchemeEditor) Or
                                m_ReferenceTable.ShortName = "TRSCH" AndAlso LoggedInUserRights.IsSecuredFunctionAllowed(LoggedInUserRights.SecuredFunctionsEnum.TraceSchemeEditor) Then

                            ' An Up-kind button, which the reset handler ignores.
                            .Buttons.Add(New EditorButton(ButtonPredefines.Up, Localisation.Translate.GetScreenText("Create/Edit")))
                        End If
                End Select
            End If

            .TextEditStyle = TextEditStyles.HideTextEditor
            'sets the datasource of the Editing Control. Lets the Editing Control know its list items.
            .DataSource = LookUpcolView
            .ValueMember = ColumnKey.ColumnName
            ' if we have a separate display field then put it first in the table so it is displayed first, then if there are other display fields it will be displayed second
            If DisplayFieldNum > 0 Then
                ' The first display field becomes the display member; if that first field is the
                ' key itself, the key is displayed.
                .DisplayMember = DisplayFields.ElementAt(0).ColumnName
            Else
                .DisplayMember = ColumnKey.ColumnName
            End If

            .HighlightedItemStyle = HighlightStyle.Standard
            .BestFitMode = BestFitMode.BestFitResizePopup
            ' Column index 1 is the first column after the key, which is the first non-key display
            ' column when there is one.
            .AutoSearchColumnIndex = 1
            .SearchMode = SearchMode.AutoComplete

            'Create the Editing Control Columns and Properties through the Properties Collection Editor. Collection of columns for Editing Control.
            Dim columns As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection = .Columns
            ' The key column is always the first popup column, and the other display fields follow
            ' in their enumeration order.
            columns.Add(New LookUpColumnInfo(ColumnKey.ColumnName, ColumnKey.Caption))
            Dim bSortAdded As Boolean = False
            If Not DisplayFields Is Nothing Then
                For Each LookUpcolExEnumerated As MXColumn In DisplayFields
                    If LookUpcolExEnumerated Is ColumnKey Then
                        GoTo NextCol
                    End If
                    ' work out what to call the column..
                    Dim name As String
                    If Not bInGrid Then
                        ' For form editors the prefixed name matches no source column, so the
                        ' editor raises GetNotInListValue. Editor_GetNotInListValue then removes
                        ' the prefix and strips ABML from the value.
                        name = "STRIPABML " & LookUpcolExEnumerated.ColumnName
                    Else
                        name = LookUpcolExEnumerated.ColumnName
                    End If
                    Dim infoColumn As LookUpColumnInfo = New LookUpColumnInfo(name, LookUpcolExEnumerated.Caption)
                    columns.Add(infoColumn)

                    ' Only the first non-key display column gets ascending sort and becomes the
                    ' editor's sort column.
                    If Not bSortAdded Then
                        infoColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
                        infoColumn.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                        .SortColumnIndex = .Columns.VisibleIndexOf(infoColumn)
                        bSortAdded = True
                    End If

NextCol:
                Next
            End If

            If DisplayFieldNum > 0 Then
                ' Filtered grid lookups show the marker until the user enters the cell. Other
                ' lookups with display fields show "value: text", and key-only lookups show just
                ' the value.
                If relatedTableFilterAdded And bInGrid Then
                    AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayText_filteredLookup
                Else
                    AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayText
                End If

            Else
                AddHandler .CustomDisplayText, AddressOf Editor_CustomDisplayTextOneColumn
            End If

            AddHandler .GetNotInListValue, AddressOf Editor_GetNotInListValue


            ' THEME lists are rebuilt as distinct keys on each popup, because the view set above
            ' is a detached copy.
            If m_ReferenceTable.ShortName = "THEME" Then
                AddHandler .QueryPopUp, AddressOf LookupEditWithViewDataSource_QueryPopup
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the value to DefaultValue after a Yes answer; No is the default button. DefaultValue
    ''' is converted to the DataView column type of ValueMember, or, for other sources such as the
    ''' flag BindingSource, to this column's DataType. Conversion or cast failures are logged, and
    ''' the value stays unchanged.
    ''' </summary>
    Public Sub LookupEdit_ButtonClick(ByVal sender As Object,
       ByVal e As ButtonPressedEventArgs)

        If e.Button.Kind = ButtonPredefines.Down Then
            Try

                Dim LookupEdit As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
                If GalleNix.ABMessageBox.Show("Are you sure you want to reset the field to it's default value?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    If TypeOf LookupEdit.Properties.DataSource Is DataView Then
                        LookupEdit.EditValue = Convert.ChangeType(DefaultValue, DirectCast(LookupEdit.Properties.DataSource, DataView).Table.Columns.Item(LookupEdit.Properties.ValueMember).DataType)
                    Else
                        LookupEdit.EditValue = Convert.ChangeType(DefaultValue, DataType)
                    End If
                    LookupEdit.Refresh()
                End If

            Catch ex As Exception
                m_Logger.Error(ex)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Raised from EditValueChanging of every editor built here with the same ChangingEventArgs. A
    ''' subscriber that sets Cancel therefore cancels the edit.
    ''' </summary>
    Public Event LookUp_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)

    Private Sub Control_Entered(sender As Object, e As EventArgs)
        m_userWithinControl = True
    End Sub

    Private Sub Control_Left(sender As Object, e As EventArgs)
        m_userWithinControl = False
    End Sub

    ''' <summary>
    ''' The first call stores the result in the shared field, and later calls reuse it whatever
    ''' their reference table.
    ''' </summary>
    Private Function getMessageCategoryColumn() As String
        ' 1/7/11 - filter the category for related message columns rather than display all categories.
        If m_MessageTableCategoryColumn Is Nothing Then
            m_MessageTableCategoryColumn = (From cols As MXColumn In ReferenceTable.Columns
                                                        Where cols.ShortName = "STTID"
                                                        Select cols.ColumnName).FirstOrDefault
        End If
        Return m_MessageTableCategoryColumn
    End Function

    ''' <summary>
    ''' Builds "[category column] = n" so message lookups only list the current row's category. The
    ''' category column of this table is named "STTID" plus whatever follows STRID in this short
    ''' name, compared case-insensitively; for example, STRID2 becomes STTID2. Failures are logged,
    ''' and the result is an empty string.
    ''' </summary>
    Private Function getMessageFilterToCorrectCategory(ByVal CurrentRow As DataRow) As String
        ' 1/7/11 - filter the category for related message columns rather than display all categories.
        Try

            Dim messageCategory As Integer
            Dim STRIDFieldName As String = "STTID" + ShortName.Replace("STRID", "")
            Dim CorrespondingCategoryColumn As MXColumn = (From cols As MXColumn In Table.Columns
                                                                Where cols.ShortName.ToLowerInvariant = STRIDFieldName.ToLowerInvariant
                                                                Select cols).FirstOrDefault

            If Not IsNothing(CorrespondingCategoryColumn) Then

                ' try to pass in the currentrow, maybe if a new row is being added the valueMember
                ' is not yet written into the datatable,
                If Not IsNothing(CurrentRow) AndAlso (CurrentRow.RowState <> DataRowState.Deleted And CurrentRow.RowState <> DataRowState.Detached) Then
                    ' look for a real row 
                    messageCategory = CInt(CurrentRow(CorrespondingCategoryColumn.ColumnName))
                Else
                    ' new row.. take its default value
                    messageCategory = CInt(CorrespondingCategoryColumn.DefaultValue)
                End If
                Return String.Format("[{0}] = {1}", getMessageCategoryColumn, messageCategory)
            End If
        Catch ex As Exception

            m_Logger.Error(ex)
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Called on a keyboard-id column. It reads the editor of its matching design column. If that
    ''' editor's current value matches a source row, the filter keeps rows whose key equals Value;
    ''' otherwise it compares with -1. It returns an empty string when no design column is found or
    ''' an error occurs.
    ''' </summary>
    Private Function getKeyboardIDFilterToCorrectDesign(ByVal Value As Integer) As String
        Try
            Dim KBColumnName As String = GetKeyboardDesignIDFieldName()
            Dim KBIdColumn As MXColumn = (From cols As MXColumn In Table.Columns
                                                                Where cols.ShortName.ToLowerInvariant = KBColumnName.ToLowerInvariant
                                                                Select cols).FirstOrDefault

            If Not IsNothing(KBIdColumn) Then
                Dim objEdit As DevExpress.XtraEditors.LookUpEdit = DirectCast(KBIdColumn.EditingControl, DevExpress.XtraEditors.LookUpEdit)
                Dim dr As Object
                dr = objEdit.Properties.GetDataSourceRowByKeyValue(objEdit.EditValue)
                If Not dr Is Nothing Then
                    Return String.Format("[{0}] = {1}", GalrorenCol.XEL_KDISK.@name, Value)
                Else
                    Return String.Format("[{0}] = {1}", GalrorenCol.XEL_KDISK.@name, "-1")
                End If

            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Example: with closest index (A, B, K) and ColumnName K, pk_index is 2. The loop visits B and
    ''' then A and gives "[B] = vb and [A] = va". An index position of 0 or less, or no closest
    ''' table, gives an empty string.
    ''' </summary>
    Private Function getRelatedTableFilterKeyValues(ByVal CurrentRow As DataRow) As String
        ' does the referenceTable have a FK to another table? if yes then add a filter on that FK into this LOOKUP
        ' so that only values which reference the parent entity's PK are seen in this LOOKUP. see LookUpEdit_VisibleChanged()
        ' get the referencetable's closest referenceTable that has a column with the same name as the FieldName
        ' if there is a closestReferencedTable then get columns which are not keys (i.e. duplicates of foreign keys)
        ' if the column value is a foreign key then add an Index Filter key=value onto the filter to select
        ' only the related data.
        Dim closestReferencedTable As MXTable = getReferencedTable(False)
        If closestReferencedTable Is Nothing Then Return ""

        Dim pk_index As Integer = closestReferencedTable.Index.IndexOf(ColumnName)
        If pk_index <= 0 Then Return ""


        Dim filter As String = ""
        For fk_index As Integer = pk_index - 1 To 0 Step -1
            ' get the current value of the column being used in the filter
            Dim value As String
            Try

                ' Deleted or detached rows cannot be read, so they use the index column's default
                ' value, as a missing row does.
                If Not IsNothing(CurrentRow) AndAlso (CurrentRow.RowState <> DataRowState.Deleted And CurrentRow.RowState <> DataRowState.Detached) Then
                    ' a real row 
                    value = CStr(CurrentRow(closestReferencedTable.Index(fk_index)))

                Else
                    ' new row.. take its default value
                    value = CStr(closestReferencedTable.Columns(closestReferencedTable.Index(fk_index)).DefaultValue)

                End If
                If filter.Length > 0 Then filter += " and "
                ' Values are placed into the filter exactly as CStr gives them, without quotes.
                filter += String.Format("[{0}] = {1}", closestReferencedTable.Index(fk_index), value)
            Catch ex As ArgumentException
                m_Logger.Debug("Exception while adding getRelatedTableFilterKeyValues closestRefTable=" + closestReferencedTable.ShortName, ex)
            End Try
        Next

        Return filter
    End Function

    ''' <summary>
    ''' Forwards the event so subscribers of this column see edits from every editor it created.
    ''' </summary>
    Private Sub LookUpEdit_EditValueChanging(sender As Object, e As ChangingEventArgs)
        RaiseEvent LookUp_EditValueChanging(sender, e)
    End Sub

    ''' <summary>
    ''' When a keyboard-design value changes, this handler re-filters the matching keyboard-id
    ''' column's editor. For example, KDIDF maps to KIDF, and KIDF.setFilter maps back to KDIDF
    ''' through GetKeyboardDesignIDFieldName to read the new value. GetKeyboardIdFieldName and
    ''' GetKeyboardDesignIDFieldName must therefore stay inverse.
    ''' </summary>
    Private Sub LookUpEdit_EditValueChanged(sender As Object, e As EventArgs)
        Try
            If IsKeyboardDesignIdField() Then
                Dim editObject As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
                If editObject.EditValue IsNot DBNull.Value Then
                    Dim DesignIDField As MXColumnWithLookup = CType(CType(Table, MXTable).GetColumn(GetKeyboardIdFieldName()), MXColumnWithLookup)

                    If DesignIDField IsNot Nothing Then
                        ' A new view is forced, and the edit value is passed as NewFilterValue,
                        ' which setFilter uses for a DKYB_SK parent.
                        DesignIDField.setFilter(Nothing, DesignIDField.EditingControl.Properties, True, editObject.EditValue)
                    End If
                End If

            End If

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Formats text as "value: text" after stripping ABML; for example, value 5 with text "Fruit"
    ''' gives "5: Fruit". An empty display text gives "value: undefined". A value whose runtime type
    ''' is exactly Object, or a null or DBNull value, gives just the translated "undefined".
    ''' </summary>
    Public Shared Sub Editor_CustomDisplayText(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs)
        If Not IsDBNull(e.Value) And Not IsNothing(e.Value) Then
            If e.DisplayText <> "" Then
                e.DisplayText = String.Format("{0}: {1}", e.Value, EditorManager.RemoveXMLABML(e.DisplayText, EditorManager.LineFeedReplacementEnum.CRLF))
            Else
                If e.Value.GetType IsNot GetType(System.Object) Then
                    e.DisplayText = String.Format("{0}: {1}", e.Value, Localisation.Translate.GetScreenText("undefined"))
                Else
                    e.DisplayText = Localisation.Translate.GetScreenText("undefined")
                End If
            End If
        Else
            e.DisplayText = Localisation.Translate.GetScreenText("undefined")
        End If

    End Sub

    ''' <summary>
    ''' Acts only on cells showing the marker. It first filters the row's lookups, then looks the
    ''' value up in the filtered view. A value missing from the filtered rows is shown as "value:
    ''' undefined".
    ''' </summary>
    Public Shared Sub Grid_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs)
        If e.DisplayText = PROCESS_COLUMN_DISPLAY_TEXT_MARKER Then
            ' by returning now most of the rendering time is saved 
            ' when scrolling the grid. 
            ' only the focussed cell is converted from its already 
            ' marked value to the display value.
            If IsNothing(e.Value) OrElse IsDBNull(e.Value) OrElse TypeOf e.Column.ColumnEdit IsNot RepositoryItemLookUpEditBase Then
                e.DisplayText = Localisation.Translate.GetScreenText("undefined")
            Else
                ' GetRowHandle converts the data-source row index into the grid row handle that
                ' SetRelatedDataFilters expects.
                SetRelatedDataFilters(CType(sender, GridView), CType(sender, GridView).GetRowHandle(e.ListSourceRowIndex), False)

                e.DisplayText = RunQueryForDisplayText(CType(e.Column.ColumnEdit, RepositoryItemLookUpEditBase), e.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' filter the displaytext based on another value ..
    ''' </summary>
    Private Shared Function RunQueryForDisplayText(fieldProperties As RepositoryItemLookUpEditBase, value As Object) As String
        ' When the source is not a DataView, the result is just the value's text.
        Dim DisplayText As String
        Dim dv As DataView = Nothing
        If TypeOf fieldProperties.DataSource Is DataView Then
            dv = CType(fieldProperties.DataSource, DataView)

        Else
            Return value.ToString
        End If

        ' Enumerating a DataView yields only the rows passing its RowFilter. Equals on boxed
        ' values also needs matching types, so an Integer value does not match a Long cell.
        DisplayText = (From rows As DataRowView In dv
                       Where value.Equals(rows(fieldProperties.ValueMember))
                       Select rows(fieldProperties.DisplayMember)).FirstOrDefault()
        If DisplayText IsNot Nothing Then
            DisplayText = String.Format("{0}: {1}", value, EditorManager.RemoveXMLABML(DisplayText, EditorManager.LineFeedReplacementEnum.CRLF))
        Else
            If Not value.GetType Is GetType(System.Object) Then
                DisplayText = String.Format("{0}: {1}", value, Localisation.Translate.GetScreenText("undefined"))
            Else
                DisplayText = Localisation.Translate.GetScreenText("undefined")
            End If
        End If
        Return DisplayText
    End Function

    Public Shared Sub Grid_CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        ' valueChanged True bypasses the same-row check, so editing a key re-filters the dependent
        ' lookups at once.
        SetRelatedDataFilters(CType(sender, GridView), e.RowHandle, True)
    End Sub

    ''' <summary>
    ''' The same-row check skips this when the focused row handle has not changed since the last
    ''' call for this grid.
    ''' </summary>
    Public Shared Sub Grid_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        SetRelatedDataFilters(CType(sender, GridView), e.FocusedRowHandle, False)
    End Sub

    ''' <summary>
    ''' Works on a clone, so the filtered view belongs to this cell's editor and not to the column's
    ''' shared repository item. Only this cell's column is filtered, with a new view.
    ''' </summary>
    Public Shared Sub Grid_CustomRowCellEditForEditing(sender As Object, e As CustomRowCellEditEventArgs)

        'Against the UI freezing upon switching between Description and PLU cells in PRCDEF
        e.RepositoryItem = CType(e.RepositoryItem.Clone, RepositoryItem)
        SetRelatedDataFilters(DirectCast(sender, GridView), e.RowHandle, False, e.Column.FieldName, e.RepositoryItem)
    End Sub

    ''' <summary>
    ''' Resolves the grid's DataTable and the current row, then calls setFilter on each lookup
    ''' column, or only on columnName when it is given. With no columnName, a repeat call for the
    ''' same grid and row is skipped unless valueChanged is set. For example, focusing row 3 twice
    ''' filters once.
    ''' </summary>
    Private Shared Sub SetRelatedDataFilters(grid As GridView, controlRowHandle As Integer, valueChanged As Boolean, Optional columnName As String = "", Optional controlProperties As RepositoryItem = Nothing)

        'prevent the entire method execution in case if the 2 consequent values are the same. i.e. the control has not been moved.
        If columnName = "" Then
            If Not valueChanged AndAlso m_gridCurrentRowHandles.ContainsKey(grid.GridControl.Handle) AndAlso m_gridCurrentRowHandles(grid.GridControl.Handle) = controlRowHandle Then
                Exit Sub
            Else
                m_gridCurrentRowHandles(grid.GridControl.Handle) = controlRowHandle
            End If
        End If
        Dim dt As DataTable = Nothing
        If TypeOf grid.DataSource Is DataTable Then
            dt = CType(grid.DataSource, DataTable)
        ElseIf TypeOf grid.DataSource Is DataView Then
            dt = CType(grid.DataSource, DataView).Table
        ElseIf TypeOf grid.DataSource Is BindingSource Then
            ' A BindingSource is assumed to wrap a DataView; any other list makes this cast throw.
            dt = CType(CType(grid.DataSource, BindingSource).List, DataView).Table
        Else
            m_Logger.Error("unexpected data source type in SetRelatedDataFilters type=" & grid.DataSource.GetType().Name)
            Exit Sub
        End If

        ' when we create a new row, we use grid.GetDatarow(-2147483647) to 
        ' retrieve the current row.
        ' The grid then returns an empty row with NO valueMember being set. 
        ' instead we can use the new Row that MXTable creates. It has
        ' the default values set.
        ' Furthermore, the grid render engine may call this SetRelatedDataFilters after 
        ' hitting ESC while entering a new record. At that specific moment 
        ' the grid.getDatarow(-2147483647) may return Nothing. Never experienced such behaviour
        ' during developement in debug or step-by-step mode.

        ' grid new row row = 2147483647
        ' grid new row renderAsRowHandle = -2147483647 

        Dim CurrentRow As DataRow = Nothing
        ' For the new-row handle, a non-MXTable source leaves CurrentRow Nothing. setFilter then
        ' falls back to column default values.
        If -2147483647 <> controlRowHandle Then
            CurrentRow = grid.GetDataRow(controlRowHandle)
            If CurrentRow Is Nothing Then
                m_Logger.Error("unexpected null row in GridCustomColumnDisplayText")
                Exit Sub
            End If
        ElseIf TypeOf dt Is MXTable Then
            CurrentRow = CType(dt, MXTable).getNewRow
            If CurrentRow Is Nothing Then
                m_Logger.Warn("unexpected null row in GridCustomColumnDisplayText (new row)")
                CurrentRow = dt.NewRow
            End If
        End If
        Dim cSColumn As MXColumn


        ' The loop variable is typed MXColumn, so every column of the table must be an MXColumn or
        ' the loop throws.
        For Each cSColumn In dt.Columns


            If TypeOf cSColumn Is MXColumnWithLookup Then

                If columnName = "" OrElse cSColumn.ColumnName = columnName Then
                    ' Without given properties, the column's own UI properties are filtered in
                    ' place, reusing their view. A cloned item from
                    ' Grid_CustomRowCellEditForEditing gets a fresh view instead.
                    If controlProperties Is Nothing Then
                        DirectCast(cSColumn, MXColumnWithLookup).setFilter(CurrentRow, cSColumn.getUIControlProperties, False)
                    Else
                        DirectCast(cSColumn, MXColumnWithLookup).setFilter(CurrentRow, controlProperties, True)
                    End If
                End If
            End If


        Next

    End Sub

    ''' <summary>
    ''' Computes a filter from ParentTable and the current row, and applies it to the editor's
    ''' DataView or BindingSource. A ParentTable of Nothing or an empty string leaves the editor
    ''' unchanged. bAlwaysCreateNewView makes a new view over the same data, so the filter does not
    ''' touch a view shared with other editors.
    ''' </summary>
    Friend Sub setFilter(ByVal CurrentRow As DataRow, ByVal controlProperties As DevExpress.XtraEditors.Repository.RepositoryItem,
                         ByVal bAlwaysCreateNewView As Boolean,
                         Optional ByVal NewFilterValue As Object = Nothing)

        Dim Filter As String = "" ' MUST be empty string not null, probably 


        If Not Me.ParentTable Is Nothing Then

            If Me.ParentTable = "" Then Exit Sub

            'Column based filters.
            Select Case Me.ParentTable
                Case "MSG"
                    ' 1/7/11 - filter the category for related message columns rather than display all categories.
                    Filter = getMessageFilterToCorrectCategory(CurrentRow)

                ' BIDPV lookups show only barcode rows whose BMC column equals
                ' INT_BMC_VOUCHER_ONLY_BARCODE.
                Case "BIDPV"
                    Dim barcodeTable As MXTable = CType(Table.DataSet, MXDatabase).GetBarcodeTable()
                    If Not barcodeTable Is Nothing Then
                        Dim bmcKey As String = barcodeTable.GetColumnLongName("BMC")
                        If Not bmcKey Is Nothing Then
                            Filter = String.Format("[{0}] = {1}", bmcKey, GalrorenCol.INT_BMC_VOUCHER_ONLY_BARCODE)
                        End If
                    End If
                ' Without NewFilterValue the filter stays empty, so the existing RowFilter is
                ' kept.
                Case "DKYB_SK"
                    If NewFilterValue IsNot Nothing Then
                        Filter = getKeyboardIDFilterToCorrectDesign(CInt(NewFilterValue))
                    End If

                Case Else
                    Filter = getRelatedTableFilterKeyValues(CurrentRow)

            End Select

            If TypeOf controlProperties Is RepositoryItemLookUpEditBase Then

                Dim _columnEdit As RepositoryItemLookUpEditBase = CType(controlProperties, RepositoryItemLookUpEditBase)

                ' -------- add a filter into the data view
                Dim ResultView As DataView = Nothing
                If TypeOf _columnEdit.DataSource Is DataView Then
                    Dim dv As DataView = CType(_columnEdit.DataSource, DataView)
                    ' do not add a filter if none is given. could be a filter set by the user or something set 
                    ' in the columns settings in the designer
                    If Filter = "" Then Filter = dv.RowFilter

                    '******* MUST use a new view.
                    'because rowfilter is controlled by tableView.defaultview and we can hook in a new filter to tableView.defaultview.RowFilter and 
                    'filter is propogated to every one who uses that table: including MXColumnWithLookup.EditingControl.DataSource (we DON'T want to filter grid (use lookup))
                    'FORGET Copy DataView ITS NOT working
                    If bAlwaysCreateNewView Then
                        ' A new DataView over the same table starts unfiltered, and the computed
                        ' filter is set on it below.
                        ResultView = New DataView(dv.Table)
                    Else
                        ResultView = dv
                    End If
                ElseIf TypeOf _columnEdit.DataSource Is BindingSource Then
                    Dim SBindingSource As BindingSource = CType(_columnEdit.DataSource, BindingSource)
                    If Filter = "" Then Filter = SBindingSource.Filter

                    If bAlwaysCreateNewView Then
                        ' The new BindingSource wraps the same list and is assigned to the editor
                        ' before the filter is set.
                        Dim newBindingSource As New BindingSource
                        newBindingSource.DataSource = SBindingSource.DataSource
                        SBindingSource = newBindingSource
                        _columnEdit.DataSource = newBindingSource
                    End If
                    'Add Filter.
                    If SBindingSource.Filter <> Filter Then
                        SBindingSource.Filter = Filter
                    End If
                    m_Logger.DebugFormat("filtering bindingSource={0} field={1} to filter={2}", SBindingSource, ShortName, Filter)
                    Exit Sub
                Else
                    m_Logger.Error("unexpected data source type in setFilter type=" & _columnEdit.DataSource.GetType().Name)
                    Exit Sub
                End If

                If ResultView.RowFilter <> Filter Then ResultView.RowFilter = Filter ' Lookup table do not show filtered value.

                ' use the new filtered view or copy the current filter
                _columnEdit.DataSource = Nothing
                _columnEdit.DataSource = ResultView
                m_Logger.DebugFormat("filtering view={0} field={1} to filter={2}", ResultView, ShortName, Filter)
            End If

        End If
    End Sub 'setFilter


    ''' <summary>
    ''' Used only for grid lookups with related-row filters. Outside the editor, the marker is shown
    ''' and later replaced by Grid_CustomColumnDisplayText with text from the row's filtered view.
    ''' </summary>
    Public Sub Editor_CustomDisplayText_filteredLookup(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs)
        If m_userWithinControl Then
            Editor_CustomDisplayText(sender, e)
        Else
            ' prevent skipping over the lookup selection being displayed 
            ' when tabbing or shift tabbing through a grid. 
            e.DisplayText = PROCESS_COLUMN_DISPLAY_TEXT_MARKER
        End If
    End Sub

    ''' <summary>
    ''' The display member here is the key, so the text is the value itself with ABML stripped. An
    ''' empty display text, meaning the value was not found, or a null value gives "undefined".
    ''' </summary>
    Public Sub Editor_CustomDisplayTextOneColumn(ByVal sender As Object, ByVal e As CustomDisplayTextEventArgs)
        If Not IsDBNull(e.Value) And Not IsNothing(e.Value) Then
            ' Search for the Value in the SELECTEDITVALUE's DataView.  Get the first occurrence of the Value in the
            ' displayField column and select it as the DisplayText.
            If e.DisplayText <> "" Then
                e.DisplayText = EditorManager.RemoveXMLABML(CStr(e.Value), EditorManager.LineFeedReplacementEnum.CRLF)
            Else
                e.DisplayText = Localisation.Translate.GetScreenText("undefined")
            End If
        Else
            e.DisplayText = Localisation.Translate.GetScreenText("undefined")
        End If
    End Sub

    ''' <summary>
    ''' Once a form editor is bound, filter its own list by the bound row, reusing its view. An
    ''' unresolved row leaves the list unchanged, and errors are logged.
    ''' </summary>
    Private Sub Control_BindingContextChanged(sender As Object, e As EventArgs)
        Try
            Dim dr As DataRow = MXColumn.getBoundDataRow(CType(sender, Control), ShortName)
            If dr Is Nothing Then
                Exit Sub
            Else
                setFilter(dr, CType(sender, BaseEdit).Properties, False)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Supplies cell values for popup columns the data source lacks, namely the "STRIPABML "
    ''' columns. The prefix is removed to find the real column in the DataView row at RecordIndex. A
    ''' BindingSource over the flag list uses the flag's Name. Other BindingSource contents throw.
    ''' </summary>
    Private Sub Editor_GetNotInListValue(sender As Object, e As GetNotInListValueEventArgs)

        Dim editorProperty As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        If TypeOf sender Is LookUpEdit Then
            editorProperty = CType(sender, DevExpress.XtraEditors.LookUpEdit).Properties
        ElseIf TypeOf sender Is RepositoryItemLookUpEdit Then
            editorProperty = CType(sender, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Else
            Throw New ApplicationException(Localisation.Translate.GetScreenText("Unexpected type :-") + sender.GetType.FullName)
        End If
        Dim ABMLstrip As Boolean = True
        Dim fieldName As String
        If e.FieldName.StartsWith("STRIPABML ") Then
            ABMLstrip = True
            fieldName = e.FieldName.Replace("STRIPABML ", "")
        Else
            fieldName = e.FieldName
        End If

        Dim returnObject As String = ""
        If TypeOf editorProperty.DataSource Is DataView Then
            Dim dv As DataView = CType(editorProperty.DataSource, DataView)
            ' recordIndex will be Nothing if custom data is used in this lookupEdit (i.e. not bound to a data view)
            ' typacally lookupEdits are bound to data views and therefore the recordIndex is used. however if Enums
            ' are used (which are'nt bound to Data views) then there is no recordIndex.
            returnObject = CType(dv.Item(e.RecordIndex)(fieldName), String)
        ElseIf TypeOf editorProperty.DataSource Is BindingSource Then
            Dim bs As BindingSource = DirectCast(editorProperty.DataSource, BindingSource)
            If TypeOf bs.DataSource Is BindingList(Of MXFlag) Then
                Dim list As BindingList(Of MXFlag) = DirectCast(bs.DataSource, BindingList(Of MXFlag))
                returnObject = list(e.RecordIndex).Name
            Else
                Throw New ApplicationException(Localisation.Translate.GetScreenText("Unexpected type :-") + bs.DataSource.GetType.FullName)
            End If

        End If
        'Column configured to allow ABML.
        If ABMLstrip = True Then
            ' The returned text passes through RemoveXMLABML before it is shown.
            e.Value = EditorManager.RemoveXMLABML(returnObject, EditorManager.LineFeedReplacementEnum.CRLF)
        Else
            e.Value = returnObject
        End If


    End Sub

    ''' <summary>
    ''' Maps a keyboard-id short name to its design-id short name. Unknown names give an empty
    ''' string, and then no column is found in getKeyboardIDFilterToCorrectDesign.
    ''' </summary>
    Friend Overrides Function GetKeyboardDesignIDFieldName() As String

        Dim keyboardDesignIDFieldName As String = ""
        Select Case ShortName
            Case "KIDP" : keyboardDesignIDFieldName = "KDIDP"
            Case "KIDF" : keyboardDesignIDFieldName = "KDIDF"
            Case "KIDD" : keyboardDesignIDFieldName = "KDIDD"
            Case "KIDO" : keyboardDesignIDFieldName = "KDIDO"
            Case "KIDPAY" : keyboardDesignIDFieldName = "KDIDPAY"
            Case "KIDP2" : keyboardDesignIDFieldName = "KDIDP2"
        End Select
        Return keyboardDesignIDFieldName
    End Function

    ''' <summary>
    ''' Inverse of GetKeyboardDesignIDFieldName. KDIDU and KDIDTK are design ids with no entry here,
    ''' so they map to an empty string.
    ''' </summary>
    Private Function GetKeyboardIdFieldName() As String

        Dim keyboardIdName As String = ""
        Select Case ShortName
            Case "KDIDP" : keyboardIdName = "KIDP"
            Case "KDIDF" : keyboardIdName = "KIDF"
            Case "KDIDD" : keyboardIdName = "KIDD"
            Case "KDIDPAY" : keyboardIdName = "KIDPAY"
            Case "KDIDO" : keyboardIdName = "KIDO"
            Case "KDIDP2" : keyboardIdName = "KIDP2"
        End Select
        Return keyboardIdName
    End Function

    ''' <summary>
    ''' The eight design-id names; LookUpEdit_EditValueChanged runs its filter update only for
    ''' these.
    ''' </summary>
    Friend Overrides Function IsKeyboardDesignIdField() As Boolean
        Select Case ShortName
            Case "KDIDP" : Return True
            Case "KDIDF" : Return True
            Case "KDIDD" : Return True
            Case "KDIDO" : Return True
            Case "KDIDPAY" : Return True
            Case "KDIDU" : Return True
            Case "KDIDTK" : Return True
            Case "KDIDP2" : Return True
            Case Else : Return False
        End Select

    End Function

    Friend Overrides Function IsKeyboardIdField() As Boolean
        Select Case ShortName
            Case "KIDP" : Return True
            Case "KIDF" : Return True
            Case "KIDD" : Return True
            Case "KIDO" : Return True
            Case "KIDPAY" : Return True
            Case "KIDP2" : Return True
            Case Else : Return False
        End Select

    End Function

    ''' <summary>
    ''' Shared switch read in createControl when an editor is created. Setting it False affects only
    ''' editors created afterwards, which then get no foreign-key lookup setup.
    ''' </summary>
    Public Shared Property ConstrainForeignKeys As Boolean = True

    ''' <summary>
    ''' Rebuilds the distinct THEME key list from the current reference table on each popup. This
    ''' replaces any view setFilter may have assigned. Senders that are neither a LookUpEdit nor its
    ''' repository item are ignored.
    ''' </summary>
    Private Sub LookupEditWithViewDataSource_QueryPopup(sender As Object, e As CancelEventArgs)
        Dim LookupEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = Nothing
        If TypeOf sender Is DevExpress.XtraEditors.LookUpEdit Then
            LookupEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit).Properties
        ElseIf TypeOf sender Is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit Then
            LookupEdit = CType(sender, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Else
            Exit Sub
        End If
        Using themeView As New DataView(m_ReferenceTable)
            LookupEdit.DataSource = New DataView(themeView.ToTable(True, LookupEdit.ValueMember))
        End Using


    End Sub
End Class
