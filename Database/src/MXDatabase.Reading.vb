' Loads a saved database XML file into this DataSet and builds the extra tables and relations the
' loaded schema needs. ReadDatabaseFile drives the load: it streams the file, reading the
' capability file first when no tables exist yet, then marks mix-and-match offer conflicts, fixes
' data, accepts changes and turns constraints back on. Globals.IsLoading stays True for the whole
' load, and constraints stay off while rows are added. The helpers build a custom sub-keyboard
' table, make editable copies of tables, and build DataRelations from each column's ParentTable
' text.
Imports System.IO
Imports System.Text
Imports Database.Upgrades
Imports DevExpress.Utils
Imports GalleNix
Imports System.Xml
Imports System.Xml.Linq

Partial Public Class MXDatabase
    Inherits DataSet

#Region "'Constants'"
#End Region

#Region "Variables"

#End Region

#Region "Create Custom tables"

    ''' <summary>
    ''' Does nothing unless a table with short name KYB exists. The new table takes its Type from
    ''' KYB and is keyed on the pair keyboard ID plus sub-keyboard ID.
    ''' </summary>
    Private Sub CreateSubKeyboardsTable()
        Const SUB_KEYBOARD_TABLE_NAME As String = "Sub-Keyboards"

        Using keyTable As MXTable = Tables.Cast(Of MXTable).Where(Function(t) t.ShortName = "KYB").FirstOrDefault
            If keyTable Is Nothing Then Exit Sub
            Dim SubKybKeyColumns As MXColumn()
            Dim subKeyboardsTable = New MXTable(SUB_KEYBOARD_TABLE_NAME) With {.Custom = True,
            .Description = "",
            .TableNameTranslated = Localisation.Translate.GetDataText(SUB_KEYBOARD_TABLE_NAME),
            .ShortName = "DKYB_SK",
            .Type = keyTable.Type,
            .LinkTable = False}
            ' Marks the custom table as internal, in the same way CopyTable does.
            subKeyboardsTable.TableActions.Add(New MXAction(TableAction.INTERNAL, "INTERNAL"))
            subKeyboardsTable.Editable = True ' Needed to force the table to be saveable
            Dim keyboardIdColumn = MXColumn.Create(GalrorenCol.XEL_KDISK, False, False, subKeyboardsTable.ShortName, "")
            Dim subKeyboardIdColumn As MXColumn = MXColumn.Create(GalrorenCol.XEL_KIDSK, False, False, subKeyboardsTable.ShortName, "")
            subKeyboardsTable.Columns.Add(keyboardIdColumn)
            subKeyboardsTable.Columns.Add(subKeyboardIdColumn)
            subKeyboardsTable.Columns.Add(MXColumn.Create(GalrorenCol.XEL_DESC, False, False, subKeyboardsTable.ShortName, ""))

            ' The same two columns, in the same order, feed the Index list, the short-name index
            ' list and the unique constraint.
            SubKybKeyColumns = {keyboardIdColumn, subKeyboardIdColumn}
            subKeyboardsTable.Index.AddRange(New List(Of String) From {keyboardIdColumn.ColumnName,
             subKeyboardIdColumn.ColumnName})
            subKeyboardsTable.IndexShortNames.AddRange(New List(Of String) From {keyboardIdColumn.ShortName,
             subKeyboardIdColumn.ShortName})
            keyboardIdColumn.IconIndex = 0
            keyboardIdColumn.IndexID = 0
            subKeyboardIdColumn.IconIndex = 0
            subKeyboardIdColumn.IndexID = 0
            ' A UniqueConstraint with True as its last argument also becomes the primary key, so
            ' each keyboard/sub-keyboard pair can appear only once.
            subKeyboardsTable.Constraints.Add(New UniqueConstraint("Index", SubKybKeyColumns, True))
            AddTableToDatabase(subKeyboardsTable)
        End Using
    End Sub

#End Region

#Region "Copy methods"

    ''' <summary>
    ''' Builds a custom table from the writable columns of an editable source table. For example,
    ''' source "Machine" with short name MACH and NameToAugment "Defaults" gives table "Machine
    ''' Defaults" with short name MACHDEFAULTS.
    ''' </summary>
    Private Sub CopyTable(SourceTable As MXTable, NameToAugment As String)
        If SourceTable Is Nothing OrElse Not SourceTable.Editable Then Exit Sub
        m_Logger.DebugFormat("Creating copy of {0} and augmenting name {1}",
        SourceTable.ShortName, NameToAugment)
        Dim name As String = $"{SourceTable.TableName} {NameToAugment}"
        ' Spaces are removed and letters upper-cased only in the appended part; the source short
        ' name is used as it is.
        Dim shortName As String = SourceTable.ShortName + NameToAugment.Replace(" ", "").ToUpperInvariant
        Dim defaultsTable As New MXTable(name)
        With defaultsTable
            .Custom = True
            .Description = ""
            .TableNameTranslated = Localisation.Translate.GetDataText(name)
            .ShortName = shortName
            .Type = SourceTable.Type
            .LinkTable = defaultsTable.LinkTable
            .TableActions.Add(New MXAction(TableAction.INTERNAL, "INTERNAL"))
            .Editable = SourceTable.Editable ' Needed to force the table to be saveable
            For Each column As MXColumn In SourceTable.Columns
                ' Each column that passes the filter is cloned by short name, so the source table
                ' keeps its own columns.
                If Not AllowColumToBeCopied(SourceTable, column) Then Continue For
                addFieldCopies(defaultsTable, SourceTable, column.ShortName)
            Next column
            ' If no column passes the filter, the method exits before AddTableToDatabase, so the
            ' copy is never added to the database.
            If defaultsTable.Columns.Count > 0 Then
                defaultsTable.AugmentTableFields()
            Else
                m_Logger.Debug($"There are no writable fields therefore the table will not be copied")
                Exit Sub
            End If
        End With
        AddTableToDatabase(defaultsTable)
    End Sub

    ''' <summary>
    ''' Read-only and internal-use columns are always refused and traced. Otherwise only the MACH
    ''' and SYS tables have extra short names that are refused, and every column of any other table
    ''' is allowed.
    ''' </summary>
    Private Shared Function AllowColumToBeCopied(SourceTable As MXTable, SourceColumn As MXColumn) As Boolean
        If SourceColumn.ReadOnly = False And SourceColumn.InternalUseOnly = False Then
            Select Case SourceTable.ShortName
                Case "MACH"
                    Select Case SourceColumn.ShortName
                        Case "DESC", "TRC", "MID", "MIDS", "IPAD", "IPAD", "DESCC", "ISC"
                            Return False
                        Case Else
                            Return True
                    End Select
                Case "SYS"
                    Select Case SourceColumn.ShortName
                        Case "R76GRA", "XM.GENERAL.SHOW_ALL_TABLES", "XM.NETWORK.HOST_PORT", "XM.NETWORK.SCALE_PORT"
                            Return False
                        Case Else
                            Return True
                    End Select
                Case Else
                    Return True
            End Select
        Else
            m_Logger.TraceFormat("Column {0} in table {1} will not be copied as it is either read-only or internal use only",
                                 SourceColumn.ShortName, SourceTable.ShortName)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the column by short name and adds a clone of it. Returns Nothing, and adds nothing,
    ''' when no column has that short name.
    ''' </summary>
    Private Shared Function addFieldCopies(DefaultsTable As MXTable, SourceTable As MXTable, sourceFieldName As String) As MXColumn
        Dim orig = SourceTable.Columns.Cast(Of MXColumn).Where(Function(c) c.ShortName = sourceFieldName).FirstOrDefault
        If orig IsNot Nothing Then
            Dim copy = DirectCast(orig.Clone, MXColumn)
            ' The clone is detached from its original table links before it is added, because a
            ' DataColumn can belong to only one table.
            copy.AssociateWithAnotherTable(False, False)
            DefaultsTable.Columns.Add(copy)
            Return copy
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Turns each column's comma-separated ParentTable text into DataRelations that have no
    ''' constraints. Child columns that share the same ParentTable text are grouped, and each group
    ''' is matched by column name against the columns of the named parent table.
    ''' </summary>
    Private Sub SetupRelationships()
        ' A file named Changes.xml gets no relations at all.
        If Path.GetFileName(Filename) = "Changes.xml" Then Exit Sub
        ' Maps child short names to the parent column they point at, for columns whose own names
        ' differ from the parent key name. For example, the three logo settings and IIDMF/IIDMH
        ' all point at "Media ID".
        Dim multiLinkColumns As New Dictionary(Of String, String)
        With multiLinkColumns
            .Add("XM.GENERAL.RECEIPT_HEADER_LOGO", "Media ID")
            .Add("XM.GENERAL.RECEIPT_FOOTER_LOGO", "Media ID")
            .Add("XM.GENERAL.CUSTOMER_LOGO", "Media ID")
            .Add("IIDMF", "Media ID")
            .Add("IIDMH", "Media ID")
            .Add("KDIDD", "Keyboard ID")
        End With
        For Each table As MXTable In Tables
            For Each col As MXColumn In table.Columns
                ' This first pass drops any parent name that matches no table's translated name or short name.
                ' For example, "Media, Foo" with no table called Foo becomes "Media".
                If IsNothing(col.ParentTable) Then Continue For
                ' Both translated names and short names count as a match here. The linking pass
                ' below matches translated names only.
                For Each parent As String In col.ParentTable.Split(","c)
                    Dim parentTable = Tables.Cast(Of MXTable).Where(Function(tabl) tabl.TableNameTranslated = parent.Trim() OrElse tabl.ShortName = parent.Trim()).Select(Function(m) m).FirstOrDefault
                    If IsNothing(parentTable) Then col.ParentTable = col.ParentTable.Replace(parent, "").Trim(","c)
                Next parent
            Next col
            ' Distinct ParentTable strings. Columns with exactly the same text are treated as one
            ' compound link.
            Dim parentNames = (From c As MXColumn In table.Columns
                               Where Not String.IsNullOrEmpty(c.ParentTable)
                               Select c.ParentTable).Distinct
            If parentNames.Count > 0 Then
                For Each parentName In parentNames
                    ' Children are ordered by ChildIndex, so their positions line up with the
                    ' parent columns, which are ordered by CHIL.
                    Dim ChildColumns =
                        From childCol As MXColumn In table.Columns
                        Where String.Equals(childCol.ParentTable, parentName)
                        Order By childCol.ChildIndex Select childCol
                    For Each parentPart As String In parentName.Split(","c)
                        Dim parentTable =
                            Tables.Cast(Of MXTable).Where(
                                Function(pTable) pTable.TableNameTranslated = parentPart.Trim).Select(Function(m) m).
                                FirstOrDefault
                        If Not IsNothing(parentTable) Then
                            ' One parent column name is built for each child column, taken from
                            ' the mapping or else from the child's own column name.
                            Dim ColumnNames(ChildColumns.Count - 1) As String
                            For index As Integer = 0 To ChildColumns.Count - 1
                                If Not multiLinkColumns.ContainsKey(ChildColumns(index).ShortName) Then
                                    ColumnNames(index) = ChildColumns(index).ColumnName
                                Else
                                    ColumnNames(index) = multiLinkColumns(ChildColumns(index).ShortName)
                                End If
                                ' Text from the first "(" onward is cut off, so "Media ID
                                ' (Header)" matches a parent column "Media ID". A "(" at position
                                ' 0 is left in place.
                                Dim i As Integer = ColumnNames(index).IndexOf("(")
                                If i > 0 Then
                                    ColumnNames(index) = ColumnNames(index).Substring(0, i).Trim()
                                End If
                            Next
                            Dim ParentColumns =
                                From ParentCol As MXColumn In parentTable.Columns
                                Where ColumnNames.Contains(ParentCol.ColumnName)
                                Order By ParentCol.CHIL Select ParentCol
                            ' The relation shape depends on the names found. If every entry in
                            ' ColumnNames is the same name, each child column gets its own
                            ' single-column relation. Different names mean one compound relation
                            ' across all the columns.
                            If ParentColumns.Count > 0 Then
                                Dim ColumnName As String = ColumnNames(0)
                                Dim mismatch As Boolean = False
                                For Each j As String In ColumnNames
                                    If ColumnName <> j Then
                                        mismatch = True
                                        Exit For
                                    End If
                                Next
                                If mismatch Then
                                    Dim RefTable As New StringBuilder
                                    ' Relation names look like "Parent>Child:ColA:ColB:_FK".
                                    ' Duplicate names or column type mismatches make Relations.Add
                                    ' throw, which is logged and skipped.
                                    RefTable.Append($"{parentTable.TableName}>")
                                    RefTable.Append($"{table.TableName}:")
                                    For Each Col As MXColumn In ChildColumns
                                        RefTable.Append($"{Col.ColumnName}:")
                                    Next
                                    RefTable.Append("_FK")
                                    Try
                                        Relations.Add(New DataRelation(RefTable.ToString(),
                                                        ParentColumns.ToArray,
                                                        ChildColumns.ToArray, False))
                                    Catch ex As Exception
                                        m_Logger.ErrorFormat("Exception when adding relation to DataRelationCollection - {0} ({1})", RefTable, ex.Message)
                                    End Try
                                Else
                                    ' Used for cases such as two logo columns that both point at
                                    ' "Media ID". Each one links to the first matching parent
                                    ' column.
                                    For Each Col In ChildColumns
                                        Dim RefTable As New StringBuilder
                                        RefTable.Append($"{parentTable.TableName}>")
                                        RefTable.Append($"{table.TableName}:")
                                        RefTable.Append($"{Col.ColumnName}_FK")
                                        Try
                                            Relations.Add(New DataRelation(RefTable.ToString(),
                                                 ParentColumns(0), Col, False))
                                        Catch icEx As InvalidConstraintException
                                            m_Logger.ErrorFormat("InvalidConstraintException - {0} ({1})", RefTable, icEx.Message)
                                        Catch ex As Exception
                                            m_Logger.Error(RefTable.ToString)
                                            m_Logger.Error(ex)
                                        End Try
                                    Next Col
                                End If
                            Else
                                ' Logged when no column in the named parent table matches any of
                                ' the derived names.
                                m_Logger.DebugFormat("Parent column(s) not found (parent [{0}] child [{1}]",
                                                     parentTable.TableNameTranslated, table.TableNameTranslated)
                            End If
                        End If
                    Next parentPart
                Next parentName
            End If
        Next table
    End Sub

    ''' <summary>
    ''' Rebases a capability path onto projectLocation. Everything from the first occurrence of
    ''' STR_CAPABILITY_DIRECTORY onward is appended to projectLocation. No separator is inserted, so
    ''' one must come from projectLocation or the marker. Paths without the marker are returned
    ''' unchanged and logged.
    ''' </summary>
    Public Shared Function fixCapFileLocations(fileName As String, projectLocation As String) As String
        If String.IsNullOrEmpty(projectLocation) OrElse fileName Is Nothing Then Return fileName
        If Not fileName.Contains(STR_CAPABILITY_DIRECTORY) Then
            m_Logger.ErrorFormat("Could not convert absolute path '{0}' to relative path within project location '{1}'", fileName, projectLocation)
            Return fileName
        End If
        Return projectLocation & fileName.Substring(fileName.IndexOf(STR_CAPABILITY_DIRECTORY))
    End Function

    ''' <summary>
    ''' Globals.IsLoading is set before the load and reset in the innermost Finally, so it is
    ''' cleared even when enabling constraints throws.
    ''' </summary>
    Private Sub ReadDatabaseFile(projectLocation As String)
        Dim createConvertedBarcodes As Boolean
        Globals.IsLoading = True
        Try
            createConvertedBarcodes = streamingReadDatabaseFile(projectLocation)

            ' Offer conflicts are marked as row errors before FixDataAfterLoad and before
            ' constraints are turned back on.
            MarkMixAndMatchConstraintErrors()
            FixDataAfterLoad()

        Catch ex As ObjectDisposedException
            ' Only ObjectDisposedException is caught here. Any other exception still runs the
            ' Finally blocks and then propagates to the caller.
            m_Logger.Error("the following exception was swallowed", ex)
        Finally
            AcceptChanges(False)
            Try
                ' Turning constraints back on checks all loaded rows. A ConstraintException is
                ' handled by logging every row in error, with its ID and bad column values, and is
                ' then rethrown.
                EnforceConstraints = True
                'create an empty file in the Project Directory to flag any converted Barcode Prefixes
                If createConvertedBarcodes Then File.WriteAllText(m_BarcodeConvertedFile, "")
            Catch ex As ConstraintException
                For Each table As MXTable In Tables
                    If Not table.HasErrors Then Continue For
                    m_Logger.ErrorFormat("Table {0} has errors", table.TableNameTranslated)
                    For Each dr As DataRow In table.GetErrors
                        m_Logger.DebugFormat("Record with ID [{0}] has the following errors", String.Join(",", table.GetRecordID(dr, True).ToArray))
                        For Each col As MXColumn In dr.GetColumnsInError
                            m_Logger.DebugFormat("   Column {0} has an invalid value of [{1}]", col.ColumnName, dr(col))
                        Next
                    Next
                Next
                Throw
            Finally
                Globals.IsLoading = False
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' For each offer, checks its five qualifying-group slots, MMGID1 to MMGID5, in order. The
    ''' first group that contains a product (keyed "DID:PLU") owns it. Any later occurrence puts a
    ''' column error on the slot that holds the repeat. For example, product 12:1 in group 7 (slot
    ''' 1) and group 9 (slot 3) flags slot 3, naming group 9 and the earlier group 7.
    ''' </summary>
    Private Sub MarkMixAndMatchConstraintErrors()
        Dim Offers = GetOffersTable()
        ' Only the offers table is checked for Nothing. The other three tables are used as soon as
        ' offers exist.
        If Offers Is Nothing Then Exit Sub

        Dim QualifyingGroups = GetOffersQualifyingGroupTable()
        Dim OfferItems = GetOffersProductItemsInGroupTable()
        Dim Products = GetProductTable()

        Dim QualifyingGroupsIDColumnName = QualifyingGroups.GetColumnLongName("MMGID")
        Dim ProductNumberColumnName = Products.GetColumnLongName("DID")
        Dim ProductPLUColumnName = Products.GetColumnLongName("PLU")
        Dim ProductDytColumnName = Products.GetColumnLongName("DYT")
        Dim QualifyingGroupsDescColumnName = QualifyingGroups.GetColumnLongName("DESC")

        Dim itemsInError = (From row As DataRow In Offers.Rows
                            Select row)

        For Each item In itemsInError
            ' Starts empty for each offer, so a product shared between different offers is never
            ' flagged.
            Dim seenItems As New Dictionary(Of String, DataRow)
            For qualifyingGroupID = 1 To 5
                Dim key = "MMGID" & qualifyingGroupID
                Dim QualifyingLine = (From row As DataRow In QualifyingGroups.Rows
                                      Where CInt(row(QualifyingGroupsIDColumnName)) = CInt(item(Offers.GetColumnLongName(key)))).FirstOrDefault
                If QualifyingLine IsNot Nothing Then
                    Dim OfferItemsInLine = (From row As DataRow In OfferItems.Rows
                                            Where CInt(row(QualifyingGroupsIDColumnName)) =
                                                  CInt(QualifyingLine(QualifyingGroupsIDColumnName))
                                            Select row)
                    For Each offerItem In OfferItemsInLine
                        Dim composit As String = $"{offerItem(ProductNumberColumnName)}:{offerItem(ProductPLUColumnName)}"
                        ' A product listed twice within one group is also flagged; in that case
                        ' the earlier line is the same group.
                        If seenItems.ContainsKey(composit) = False Then
                            seenItems.Add(composit, QualifyingLine)
                            Continue For
                        End If
                        Dim PreviousQL As DataRow = seenItems(composit)
                        Dim product = (From row As DataRow In Products.Rows
                                       Where CInt(row(ProductNumberColumnName)) = CInt(offerItem(ProductNumberColumnName)) AndAlso
                                             CInt(row(ProductPLUColumnName)) = CInt(offerItem(ProductPLUColumnName))).FirstOrDefault
                        ' Placeholders 8 and 9 receive the long column names for product number
                        ' and PLU, which label the values in placeholders 4 and 5.
                        Dim errorMessage As String = Localisation.Translate.GetScreenText("The assigned Product Line '{0}' ID({1}) cannot be retained in Qualifying Line {2} because the Product '{3}' {8}({4}) {9}({5}) already exists in Product Line '{6}' ID({7})")
                        errorMessage = String.Format(errorMessage,
                                   QualifyingLine(QualifyingGroupsDescColumnName), QualifyingLine(QualifyingGroupsIDColumnName),
                                   qualifyingGroupID, product(ProductDytColumnName), product(ProductNumberColumnName), product(ProductPLUColumnName),
                                   PreviousQL(QualifyingGroupsDescColumnName), PreviousQL(QualifyingGroupsIDColumnName),
                                   ProductNumberColumnName, ProductPLUColumnName)
                        item.SetColumnError(item.Table.Columns(Offers.GetColumnLongName(key)), errorMessage)
                    Next

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the XML with a forward-only XmlReader, tracking the current table and record across
    ''' elements. Returns the barcode flag after it has been passed through convertBarcodes at the
    ''' end of every table.
    ''' </summary>
    Private Function streamingReadDatabaseFile(projectLocation As String) As Boolean
        Dim createConvertedBarcodes As Boolean = False
        Dim xmlSettings As New XmlReaderSettings()

        Using stream As New FileStream(Filename, FileMode.Open, FileAccess.Read)
            Using reader As XmlReader = XmlReader.Create(stream, xmlSettings)
                If reader.ReadToFollowing("database") Then
                    ' Schema loading happens only when no tables exist yet. Constraints are
                    ' switched off before ReadCapabilityFile, so rows added later are not checked
                    ' one by one.
                    If reader.MoveToAttribute("capability") And reader.ReadAttributeValue Then
                        If Tables.Count = 0 Then
                            CapabilityFileName = fixCapFileLocations(reader.Value, projectLocation)
                            EnforceConstraints = False
                            ReadCapabilityFile()
                        End If
                    Else
                        Throw New ApplicationException("Badly formed file, no capability attribute on database")
                    End If
                    If (reader.ReadToFollowing("table")) Then

                        Dim table As MXTable = Nothing
                        Dim record As DataRow = Nothing

                        Do
                            If XmlNodeType.Element = reader.NodeType Then

                                Select Case reader.Name
                                    Case "field"
                                        reader.MoveToAttribute("column_name")
                                        ' The stored column name goes through
                                        ' ProcessFieldNameChange first, so names that were renamed
                                        ' in the file can still match current columns.
                                        Dim column_name As String = ProcessFieldNameChange(reader.Value)

                                        reader.MoveToContent()
                                        Dim value As String = reader.ReadElementContentAsString()
                                        ' Fields whose column does not exist in the table are
                                        ' dropped. This only happens after the content has been
                                        ' read, so the reader has still moved past the element.
                                        If table.Columns.Contains(column_name) = False Then Continue Do
                                        Dim col As MXColumn = table.Columns(column_name)
                                        ' FixValuesBeforeLoad sees the raw text with the column
                                        ' and table short names, and the column then converts the
                                        ' result to its own type.
                                        record(column_name) = col.getValueFromXmlFile(
                                            FixValuesBeforeLoad(value, col.ShortName, table.ShortName))
                                    Case "record"
                                        record = table.NewRow
                                    ' A table element loads into the named existing table, which
                                    ' is emptied first. An unknown name makes getTable skip ahead,
                                    ' and Nothing stops the whole read.
                                    Case "table"
                                        table = getTable(reader)
                                        If table Is Nothing Then
                                            Exit Do
                                        End If
                                End Select
                            ElseIf XmlNodeType.EndElement = reader.NodeType Then
                                Select Case reader.Name
                                    Case "record"
                                        Try
                                            table.Rows.Add(record)
                                            ' A row that ends up with errors after being added is
                                            ' taken out again. A row that fails a constraint is
                                            ' logged and left out, and every other row is
                                            ' committed as unchanged.
                                            If record.HasErrors Then
                                                table.Rows.Remove(record)
                                                Exit Try
                                            Else
                                                record.AcceptChanges()
                                            End If
                                        Catch ex As ConstraintException
                                            m_Logger.Error(ex)
                                        End Try

                                        record = Nothing
                                    Case "table"
                                        ' Barcode conversion runs once per table, after all of its
                                        ' records have been read.
                                        convertBarcodes(table, createConvertedBarcodes)
                                        table = Nothing
                                    ' Reaching the closing database element ends the read. No
                                    ' nodes after it are processed.
                                    Case "database"
                                        'end of data just need to fill gaps
                                        Exit Do
                                End Select
                            End If
                        Loop While reader.Read()
                    End If
                End If
                reader.Close()
            End Using
            stream.Close()
        End Using
        Return createConvertedBarcodes
    End Function

    ''' <summary>
    ''' Returns the existing table whose name matches the name attribute, emptied of rows. When no
    ''' table has that name, it jumps to the next table element and tries again recursively. It
    ''' returns Nothing when no later matching table exists, and throws when a table element has no
    ''' name attribute.
    ''' </summary>
    Private Function getTable(reader As XmlReader) As MXTable
        Dim table As MXTable = Nothing
        If (reader.MoveToAttribute("name")) And reader.ReadAttributeValue Then
            ' The DataTableCollection indexer returns Nothing for an unknown name instead of
            ' throwing, which is what the next check relies on.
            table = Tables(reader.Value)
            If table Is Nothing Then
                If (reader.ReadToFollowing("table")) Then
                    table = getTable(reader)
                End If
            Else
                table.Clear()
            End If
        Else
            Throw New ApplicationException("Badly formed file, no name attribute on table")
        End If
        Return table
    End Function
#End Region

End Class
