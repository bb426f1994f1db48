Imports System.Text.RegularExpressions
Imports log4net
Imports System.ComponentModel
Imports System.IO
Imports System.Transactions
Imports Database.SQLCEDatabaseFunctions
Imports Localisation
Imports MX.Data.Encoding

Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged

#Region "Members"

#End Region


#Region "Methods"

#Region "MXTable"
    ''' <summary>
    ''' This propagates a column change to dependent data. A barcode flag change marks its products
    ''' for download, and a keyboard design change on the machine table marks the design and
    ''' realigns the keyboard ids.
    ''' </summary>
    Private Sub SetRelatedDataToChanged(Row As DataRow, ChangedColumn As MXColumn)
        Dim count As Integer
        Try

            ' Reading the Proposed version only works while the row is in an edit. Otherwise the
            ' exception is caught at the end of this method and only logged at debug level.
            Dim originalvalue = Row(ChangedColumn.ColumnName, DataRowVersion.Original)
            Dim newvalue = Row(ChangedColumn.ColumnName, DataRowVersion.Proposed)

            Select Case ShortName
                Case STR_BARCODE_SHORTNAME

                    Select Case ChangedColumn.ShortName
                        Case "BFD"
                            'When barcode flag is changed we need to reset all products using this barcode to download othervise the scale gets
                            'confused as it cant find its old barcode flag number.
                            If Not Equals(originalvalue, newvalue) Then
                                For Each rd As DataRelation In ChildRelations
                                    ' Only child relations into the product table are touched.
                                    ' Other child tables of a barcode row are left as they are.
                                    If rd.ChildTable Is CType(DataSet, MXDatabase).GetProductTable() Then
                                        Dim products() As DataRow = Row.GetChildRows(rd)
                                        For Each productrow As DataRow In products
                                            productrow.BeginEdit()
                                            ' Sets the _CF flag to 1 so each product using this
                                            ' barcode is downloaded again.
                                            productrow("_CF") = GalrorenCol.INT_CF_CHANGED
                                            productrow.EndEdit()
                                            ' The ChildRowUpdated event fires after every sixth
                                            ' product row, not after each one. With 14 products it
                                            ' fires after the 6th and 12th rows, and never fires
                                            ' for 5 or fewer.
                                            If count = 5 Then
                                                count = 0
                                                RaiseEvent ChildRowUpdated()
                                            Else
                                                count += 1
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                    End Select

                Case STR_MACH_SHORTNAME
                    If ChangedColumn.IsKeyboardDesignIdField Then
                        If Not Equals(originalvalue, newvalue) Then
                            Dim Keyboard As MXTable = CType(DataSet, MXDatabase).GetKeyboardDesignTable()
                            If Keyboard IsNot Nothing Then
                                Dim KeyMatchDictionary As New Dictionary(Of String, String)
                                KeyMatchDictionary.Add(Keyboard.GetColumnLongName("KID"), CStr(newvalue))
                                Dim KeyRow As DataRow = Keyboard.FindRow(KeyMatchDictionary)
                                If KeyRow IsNot Nothing Then
                                    ' The selected keyboard design is marked modified so it is
                                    ' downloaded again.
                                    Keyboard.SetRowChangeFlag(KeyRow, ChangeType.Modified, Nothing, True, False)
                                    Try
                                        Dim dirname As String = Path.Combine(Keyboard.DesignLocation, CStr(KeyRow(Keyboard.GetColumnLongName("CLOB"))))
                                        If File.Exists(dirname) Then
                                            ' Updates the design file's write time. A failure here
                                            ' is only logged and does not stop the change.
                                            File.SetLastWriteTime(dirname, DateTime.UtcNow)
                                        End If
                                    Catch ex As Exception
                                        m_Logger.Error("Error when trying to touch design file", ex)
                                    End Try
                                End If
                            End If
                        End If
                        ' After a design change, each keyboard id must still refer to a
                        ' sub-keyboard of the new design.
                        Select Case ChangedColumn.ShortName
                            Case "KDIDP" 'Primary
                                SetKeyboardId(Row, "KDIDP", "KIDP")
                            Case "KDIDD" 'Dept
                                SetKeyboardId(Row, "KDIDD", "KIDD")
                            Case "KDIDF" 'Function
                                SetKeyboardId(Row, "KDIDF", "KIDF")
                            Case "KDIDO" 'Prefunction
                                SetKeyboardId(Row, "KDIDO", "KIDO")
                            Case "KDIDPAY" 'Payment
                                SetKeyboardId(Row, "KDIDPAY", "KIDPAY")
                            Case "KDIDU" 'User
                            Case "KDIDP2" 'Primary 2
                                SetKeyboardId(Row, "KDIDP2", "KIDP2")
                        End Select
                    End If
            End Select

        Catch ex As Exception
            m_Logger.Debug(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This keeps the keyboard id column valid for the chosen design. If the current id does not
    ''' exist in that design, the lowest id in the design is used, or zero if the design has none.
    ''' </summary>
    Private Sub SetKeyboardId(Row As DataRow, KeyboardDesignIdName As String, KeyboardIdName As String)

        Dim KeyboardDesignId As Integer = Row(CType(Me.DataSet, MXDatabase).GetMachineTable.GetColumnLongName(KeyboardDesignIdName))
        Dim KeyboardIdValue As Integer = Row(CType(Me.DataSet, MXDatabase).GetMachineTable.GetColumnLongName(KeyboardIdName))

        Dim SubKeyboards As MXTable = CType(DataSet, MXDatabase).GetSubKeyboardsTable

        Dim KDICol As String = CType(DataSet, MXDatabase).GetSubKeyboardsTable.GetColumnLongName("KDI_SK")
        Dim KIDCol As String = CType(DataSet, MXDatabase).GetSubKeyboardsTable.GetColumnLongName("KID_SK")

        ' A match needs both the design id and the keyboard id.
        Dim FoundKeyboard As DataRow = (From SubKeyboard In SubKeyboards.Rows.Cast(Of DataRow)()
                Where KeyboardDesignId = SubKeyboard(KDICol) AndAlso
                          KeyboardIdValue = SubKeyboard(KIDCol)).FirstOrDefault

        If FoundKeyboard Is Nothing Then 'keyboard idvalue not found in selected keyboard design so set to default value

            ' Sorted by keyboard id, so the lowest id in the design is chosen. For a design with
            ' sub-keyboards 3 and 7, the value becomes 3.
            Dim SubKeyboardRows = From SubKeyboard In SubKeyboards.Rows.Cast(Of DataRow)()
                Where KeyboardDesignId = SubKeyboard(KDICol)
                Order By SubKeyboard(KIDCol)

            ' The flag is only raised while the editing control value is written.
            MXDatabase.IsLoadingData = True
            Try
            Dim KeyboardCol As MXColumn = GetColumn(KeyboardIdName)
            ' With no sub-keyboards, the value becomes the default of the first column whose
            ' default prints as "0".
            If SubKeyboardRows.Count = 0 Then 'No keyboards for selected keyboard design
                'Set default value to 0
                KeyboardCol.EditingControl.EditValue = (From col As MXColumn In Columns
                        Where col.DefaultValue IsNot Nothing AndAlso
                        String.Compare(col.DefaultValue.ToString, "0", StringComparison.Ordinal) = 0).FirstOrDefault.DefaultValue
            Else
                KeyboardCol.EditingControl.EditValue = SubKeyboardRows(0)(KIDCol)
            End If
            Finally
            MXDatabase.IsLoadingData = False
            End Try
        End If
    End Sub

    Private Sub MXTable_TableNewRow(sender As Object, e As DataTableNewRowEventArgs) Handles Me.TableNewRow
        ' Rows created while Globals.IsLoading is set are not captured.
        If Not Globals.IsLoading Then
            m_Logger.DebugFormat("Adding new row to Table({0})", ShortName)
            m_newRow = e.Row
        End If
    End Sub

    Public Function getNewRow() As DataRow
        Return m_newRow
    End Function

    Private Sub MXTable_TableChanged() Handles Me.TableChanged
        ' Any TableChanged event drops the captured row, so getNewRow returns Nothing after it.
        m_newRow = Nothing
    End Sub

    Protected Overridable Sub MXTable_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        m_newRow = Nothing
    End Sub

    ''' <summary>
    ''' This builds the table's name, type, actions, header columns, data columns and index from one
    ''' table element of the definition XML.
    ''' </summary>
    Private Sub GetTable(tableXML As XElement)
        Dim ns As XNamespace = XNamespace.Get("") 'No namespace on dataversion 1.3 xml file
        Dim nameXML = ns.GetName("name")
        Dim tableShortnameXML = ns.GetName("short_name")
        Dim customXML = ns.GetName("custom")
        Dim table_typeXML = ns.GetName("table_type")
        Dim commentsXML = ns.GetName("comments")
        Dim link_tableXML = ns.GetName("link_table")
        Dim actionsXML = ns.GetName("actions")
        Dim actionXML = ns.GetName("action")
        Dim commandXML = ns.GetName("command_no")
        Dim column_headersXML = ns.GetName("column_headers")
        Dim columnXML = ns.GetName("column")
        Dim categoryXML = ns.GetName("category")
        Dim indexXML = ns.GetName("index")
        Dim orderXML = ns.GetName("order")
        Dim actions As List(Of XElement)
        Dim column_headers As List(Of XElement)
        Dim tableMembers As List(Of XElement)

        TableName = CStr(tableXML.AttributeValue(nameXML))
        TableNameTranslated = Translate.GetDataText(TableName)
        ShortName = CStr(tableXML.AttributeValue(tableShortnameXML))
        Custom = CBool(tableXML.AttributeValue(customXML))
        Type = CStr(tableXML.AttributeValue(table_typeXML))
        ' Description is empty when there is no comments element.
        Description = CStr(IIf(IsNothing(tableXML.Elements(commentsXML).Value), "", tableXML.Elements(commentsXML).Value))

        'Is link table?
        If Not tableXML.AttributeValue(link_tableXML) Is Nothing Then
            ' Boolean.Parse accepts only true or false, in any case; any other text throws.
            LinkTable = Boolean.Parse(tableXML.AttributeValue(link_tableXML))
        End If

        'get table actions from xml
        actions = (tableXML.Elements(actionsXML).Elements(actionXML)).ToList()
        For Each action In actions
            TableActions.Add(New MXAction(CInt(action.AttributeValue(commandXML)), action.Value))
        Next

        'Set Editable status
        If TableActions.Contains(New MXAction(0, "Write"), New ActionComparer) _
            Or TableActions.Contains(New MXAction(0, "Update"), New ActionComparer) Then
            ' Editable is set only when the actions include Write or Update. Otherwise every
            ' column is created read-only.
            Editable = True
        End If

        column_headers = (tableXML.Elements(column_headersXML).Elements(columnXML)).ToList()
        Dim c As MatchCollection
        For Each Col In column_headers
            'Column headers are only 'F' columns
            c = Regex.Matches(Col.AttributeValue(tableShortnameXML), "^F\d+$")
            If c.Count > 0 Then
                TableHeaders.Add(MXColumn.Create(Col, Not Editable, False, ShortName, ""))
            End If
        Next

        tableMembers = (tableXML.Elements(categoryXML).Elements(columnXML)).ToList()
        Try
            For Each tablemember In tableMembers
                Columns.Add(MXColumn.Create(tablemember, Not Editable, False, ShortName, ""))
            Next
        Catch ex As DuplicateNameException
            ' This is rethrown with the table short name, so a duplicate column in the XML can be
            ' traced to its table.
            Throw New DuplicateNameException(String.Format("{0}  Table = '{1}'", ex.Message, tableXML.AttributeValue(tableShortnameXML)))
        End Try

        ' Index columns are sorted by the numeric value of their order attribute, so "2" comes
        ' before "10". A missing or non-numeric order makes Short.Parse throw.
        m_TableIndexXML = (From columnXElem As XElement In tableXML.Elements(indexXML).Descendants(columnXML) Order By Short.Parse(columnXElem.Attribute(orderXML).Value) Ascending).ToList()
        BuildIndex()
    End Sub

    Private Sub BuildIndex()
        Dim Columns(m_TableIndexXML.Count - 1) As DataColumn
        Dim i As Integer = 0

        ' Index, short names and all constraints are cleared first, so the index can be rebuilt
        ' from m_TableIndexXML without duplicates.
        Index.Clear()
        IndexShortNames.Clear()
        Constraints.Clear()

        ' Can be multiple columns
        For Each ColumnElem As XElement In m_TableIndexXML
            If Me.Columns.Contains(ColumnElem.Value) Then 'case of token related columns occurring in indexed multi tables where token is  changed, column is  renamed and so missing from 
                'underlying table  i.e. a message (MID)
                Dim c As MXColumn = CType(Me.Columns(ColumnElem.Value), MXColumn)
                Index.Add(ColumnElem.Value)
                Columns(i) = c
                IndexShortNames.Add(c.ShortName)

                With CType(Me.Columns(ColumnElem.Value), MXColumn)
                    .IconIndex = 0
                    .IndexID = i + 1 'So that if a table has a primary key consisting of more than one column the position of the column in the index can be determined.
                End With
            End If
            ' i advances even for skipped entries, so IndexID and the array slot follow the XML
            ' order. Empty slots left by skipped entries are removed before the constraint is built.
            i += 1
        Next
        Columns = Columns.Where(Function(col) col IsNot Nothing).ToArray()

        If Columns.GetUpperBound(0) >= 0 Then
            ' The third argument makes this the primary key. That is what lets rows be looked up
            ' by index values elsewhere in this class.
            Me.Constraints.Add(New UniqueConstraint("Index", Columns, True))

        ElseIf ShortName = STR_MACH_SHORTNAME OrElse _
             ShortName = STR_SCALE_SETTINGS_SHORTNAME OrElse _
             ShortName = STR_OFFERS_PRODUCT_ITEMS_IN_GROUP_SHORTNAME Then ' These tables are not indexed in XML as each xml file has only one record in it.
            ' Don't define an index for these tables as we expect them to be one record only
            SingleRecord = False
        Else
            ' Unindexed tables other than MACH, SS and MMI are flagged SingleRecord.
            SingleRecord = True
        End If
    End Sub

    Public Sub AddDefaultRecord()
        Dim r As DataRow
        Dim c As MXColumn
        If Not Editable Then Exit Sub

        'Do not allow add if table has an index
        If Index.Count > 0 Then
            Exit Sub
        End If

        Select Case ShortName
            ' These literals must stay equal to the *_DEFAULTS_SHORTNAME constants.
            Case "SYSDEFAULTS", "MACHDEFAULTS", "SSDEFAULTS"
                'AddOrUpdateDefaultRecord will get or create a default record, if one already exists it will be reset to it's default values.
                'If one does not exist it will be created and its values initialised to default.
                AddUpdateDefaultRecord(ShortName, GetOrCreateDefaultRecord(Me))
            Case "PLUEDIT"
                'Do nothing
            Case "MMI"
                ' Do not allow User to add rows to this table.
                ' Once of version file has been loaded the table will contain a record for each wgt item in each offer in the product table
            Case Else
                ' Configuration tables get no default row; the comparison ignores case.
                If Type.ToUpperInvariant = "CONFIGURATION" Then
                    'Do not add any default rows
                    Exit Sub
                End If
                ' if no records exist in table add one now.
                If Rows.Count = 0 Then
                    r = NewRow()
                    For Each c In Columns
                        r(c) = c.DefaultValue  'NOTE:- ABML Columns have a default value of type AbmlContainer
                    Next
                    Rows.Add(r)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Values arrive as text keyed by column short name. Keys with no matching column are ignored.
    ''' </summary>
    Public Sub AddRecordMxApiFormat(ByVal NameValuePairs As Dictionary(Of String, String))
        ' Transform column names if table is MACH
        TransformColumnNames(NameValuePairs)

        Dim bAbmlRemovedFromColumn As Boolean
        ' Add details in namevaluepairs as is to Dictionary
        Dim ColumnNameValuePairs As New Dictionary(Of String, Object)
        Dim nameValuePair As String
        For Each column As MXColumn In Columns
            If NameValuePairs.ContainsKey(column.ShortName) Then ' Note we are expecting the shortname in the dictionary and we add by shorname to the Columns dictionary
                nameValuePair = NameValuePairs(column.ShortName)
                Try
                    ColumnNameValuePairs.Add(column.ShortName, column.getValueFromMxApi(nameValuePair, bAbmlRemovedFromColumn, NameValuePairs))
                Catch ex As Exception
                    ' One value that fails to convert aborts the whole record, and no row is
                    ' added.
                    Throw New InvalidCastException(String.Format("Unable to convert value '{0}' to type suitable for column {1}[{2}.{3}]", NameValuePairs(column.ShortName), column.ColumnNameTranslated, column.Table.TableName, column.ShortName), ex)
                End Try
            End If
        Next
        ' Add row to table.
        AddRecordInternal(ColumnNameValuePairs, Nothing, False, False)
    End Sub

    ''' <summary>
    ''' Values keyed by short name come from a spreadsheet. ABML losses are reported in
    ''' TableConversionProblems.
    ''' </summary>
    Public Sub AddRecordExcelFormat(ByVal NameValuePairs As Dictionary(Of String, Object), TableConversionProblems As List(Of String))
        Dim bAbmlRemoved As Boolean
        Dim _nameValuePair As Object

        ' Add details in namevaluepairs as is to Dictionary
        Dim ColumnNameValuePairs As New Dictionary(Of String, Object)
        For Each column As MXColumn In Columns
            If NameValuePairs.ContainsKey(column.ShortName) Then
                _nameValuePair = NameValuePairs(column.ShortName)
                Try

                    'DBNull values are added without conversion
                    If _nameValuePair Is DBNull.Value Then
                        ColumnNameValuePairs.Add(column.ShortName, NameValuePairs(column.ShortName))
                    Else
                        ColumnNameValuePairs.Add(column.ShortName, column.getValueFromExcel(_nameValuePair, bAbmlRemoved))
                    End If
                Catch ex As Exception
                    ' Rows added before this failing record stay in the table.
                    Throw New ApplicationException(String.Format("Field={0}({1}) Value='{2}' {3}", column.ColumnNameTranslated, column.ShortName, _
                                                                 NameValuePairs(column.ShortName).ToString, ex.Message))
                End Try

                addAbmlRemovedError(TableConversionProblems, bAbmlRemoved, column)
            End If
        Next

        ' Add record
        AddRecordInternal(ColumnNameValuePairs, TableConversionProblems, False, False)
    End Sub

    Public Sub AddRecord(ByVal NameValuePairs As Dictionary(Of String, Object), Optional ByVal TableConversionProblems As List(Of String) = Nothing, Optional ByVal AcceptChanges As Boolean = True, Optional ByVal UpdatingButtonText As Boolean = False)
        AddRecordInternal(NameValuePairs, TableConversionProblems, AcceptChanges, UpdatingButtonText)
    End Sub

    Private Shared Sub addAbmlRemovedError(TableConversionProblems As List(Of String), bAbmlRemoved As Boolean, column As MXColumn)
        If bAbmlRemoved AndAlso Not IsNothing(TableConversionProblems) Then
            Dim error_msg As String = String.Format("ABML removed from column {0} as target column does not support it", column.ColumnNameTranslated)
            ' Each message is listed once per column, however many records lose ABML.
            If Not TableConversionProblems.Contains(error_msg) Then
                TableConversionProblems.Add(error_msg)
            End If
        End If
    End Sub

    Public Sub MarkRecordAsDeletedFromNameValuePairs(ByVal NameValuePairs As Dictionary(Of String, Object))
        Dim row As DataRow

        'Create list of index values from Dictionary of nameproperty values
        Dim IndexValues As New List(Of Object)
        GetIndexValuesFromNameValuePairs(NameValuePairs, IndexValues, "")

        'Convert to array of objects and search for row in table
        If Not Me.Rows.Contains(IndexValues.ToArray) Then
            'Row has not previously been added so add it.
            AddRecord(NameValuePairs, Nothing, False, False)
        End If

        ' This checks again because AddRecord is not guaranteed to produce a findable row.
        If Me.Rows.Contains(IndexValues.ToArray) Then
            row = Me.Rows.Find(IndexValues.ToArray)
            SetRowChangeFlag(row, ChangeType.Deleted, Nothing, False, False)
        End If
    End Sub
    ''' <summary>
    ''' This collects the index values in index order. A missing key field throws
    ''' ApplicationException rather than being defaulted.
    ''' </summary>
    Private Sub GetIndexValuesFromNameValuePairs(ByVal NameValuePairs As Dictionary(Of String, Object), ByVal IndexValues As List(Of Object), ByRef RecordID As String)

        For Each IndexColumnName As String In Me.Index
            Try
                ' Convert column name from version file to shortname used in SQL CE to look for index
                ' values in array of name value pairs.
                Dim sColumnShortName As String = CType(Me.Columns(IndexColumnName), MXColumn).ShortName

                If Not NameValuePairs.ContainsKey(sColumnShortName) Then
                    Throw New ApplicationException(String.Format("Key field={0}[{1}.{2}] is not present in row being added.", IndexColumnName, ShortName, sColumnShortName))
                End If

                'Get Index key value
                IndexValues.Add(NameValuePairs(sColumnShortName))

                ' Record an ID for later reporting.
                If RecordID <> "" Then RecordID += ","

                ' This builds the reported record id with leading zeros trimmed, so "00123" is
                ' reported as "123". MID values and a plain "0" are kept as they are.
                If IndexValues(IndexValues.Count - 1).ToString <> "0" And sColumnShortName <> "MID" Then
                    RecordID += IndexValues(IndexValues.Count - 1).ToString.TrimStart("0"c)
                Else
                    RecordID += IndexValues(IndexValues.Count - 1).ToString
                End If
            Catch ex As Collections.Generic.KeyNotFoundException
                m_Logger.Error(ex)

                IndexValues.Add(0)
            End Try
        Next
    End Sub

#End Region

#End Region


End Class
