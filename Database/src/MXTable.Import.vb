Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports GalleNix
Imports log4net

Partial Public Class MXTable
    Inherits DataTable

#Region "Add Record"
    Private Sub AddRecordInternal(NameValuePairs As Dictionary(Of String, Object), TableConversionProblems As List(Of String), AcceptChanges As Boolean, UpdatingButtonText As Boolean)

        'Check for blank NUTR records. These are records with no name or index.
        If ShortName = STR_NUTRIENT_DEFINITION_SHORTNAME AndAlso CStr(NameValuePairs("DESC")) = "" AndAlso CInt(NameValuePairs("RDA")) = 0 Then
            ' A NUTR record with an empty DESC and an RDA of 0 is treated as blank and skipped.
            ' Both keys must be present or the lookup throws.
            Return
        End If

        'Certain pre processing fixes are only applicable if the addrecord is used to import or convert data i.e not for updating button text as it is not an addrecord function
        If Not UpdatingButtonText Then
            'Check that DTD restrictions are being obeyed.
            If Not ProcessNameValuePairsBeforeAdd(NameValuePairs) Then
                Return
            End If
        End If

        Dim DtaRow As DataRow
        Dim blnForceAddToDatabase As Boolean
        Dim IndexColumnValues As New List(Of Object)
        DtaRow = Nothing

        'Determine the Index column and make sure key is unique
        Dim ID As String = ""
        Dim UpdatingExistingRecord As Boolean
        If Index.Count > 0 Then 'it is a multi record table
            GetIndexValuesFromNameValuePairs(NameValuePairs, IndexColumnValues, ID)
            If Rows.Contains(IndexColumnValues.ToArray) Then
                'we do have a match found
                DtaRow = Rows.Find(IndexColumnValues.ToArray)
                UpdatingExistingRecord = True
            End If
        Else
            'if it is a single record table
            If Rows.Count > 0 And SingleRecord = True Then
                DtaRow = Rows(0)
                UpdatingExistingRecord = True
            End If
        End If

        'create a new row if no match is found in the GetIndexValuesFromNameValuePairs
        If IsNothing(DtaRow) Then
            DtaRow = NewRow()
        Else
            ' Committing first makes the Original version hold the values from before this call.
            ' CheckRowForDifferences compares against it, and RejectChanges returns the row to it.
            DtaRow.AcceptChanges()
            DtaRow.BeginEdit()
        End If

        'Fix up the on screen margin if anything has changed
        Dim decCostPrice, decRetailPrice, decMargin As Decimal
        If ShortName = STR_PLU_SHORTNAME AndAlso NameValuePairs.ContainsKey(STR_ITEM_COSTPRICE_SHORTNAME) AndAlso NameValuePairs.ContainsKey(STR_ITEM_RETAILPRICE_SHORTNAME) Then

            decCostPrice = CDec(NameValuePairs(STR_ITEM_COSTPRICE_SHORTNAME))
            decRetailPrice = CDec(NameValuePairs(STR_ITEM_RETAILPRICE_SHORTNAME))

            If decRetailPrice = 0 Then
                NameValuePairs(STR_ITEM_MARGIN_SHORTNAME) = 0D
            ElseIf decCostPrice = 0 Then
                NameValuePairs(STR_ITEM_MARGIN_SHORTNAME) = 100D
            Else
                ' Margin is the percentage of the retail price. Cost 6 and retail 8 give (8 - 6) /
                ' 8 * 100 = 25.00. Retail 0 is handled above to avoid dividing by zero.
                decMargin = Math.Round(((decRetailPrice - decCostPrice) / decRetailPrice) * 100, 2)
                'if less than -999.99 set to -999.99 (can be caused by big overrides during a commzone upload)
                If Convert.ToDouble(decMargin) <= -999.99 Then
                    NameValuePairs(STR_ITEM_MARGIN_SHORTNAME) = -999.99
                Else
                    NameValuePairs(STR_ITEM_MARGIN_SHORTNAME) = decMargin
                End If
            End If

        End If

        For Each col As MXColumn In Columns
            If NameValuePairs.ContainsKey(col.ShortName) Then
                Dim va As Object
                va = NameValuePairs(col.ShortName)

#Region "************ try and catch errors when setting values ******************************"
                'va is the value being put in the value to the row in the datatable the next few lines
                'will ensure that for example date going into a date column is in the correct format

                Dim msg As String = ""
                'First check that the value being added is valid
                'for most columns it will be just a string like "A;B;C", but some it will like "1 Apr 2016 01:15"
                If col.DataType IsNot GetType(String) And va.GetType Is GetType(String) Then
                    va = col.getValueFromXmlFile(va)
                End If

                If Not col.ValidateValue(va, msg) Then
                    m_Logger.DebugFormat("Value for column {0} validation failed. Error = {1}. Value = {2}", col.ShortName, msg, va)
                    Dim boolValidationIgnore As Boolean = False 'This allows us to get around validation failures with OZ value on KeyboardColours
                    If ShortName = STR_MENUSECURITY_SHORTNAME Then boolValidationIgnore = True

                    Dim boolAbortAdd As Boolean = False
                    ' A bad key value cancels the edit and throws. Menu security rows instead
                    ' record the problem and return without adding.
                    If Index.Contains(col.ColumnName) Then
                        'If a index column has a invalid value, remove row and exit function
                        DtaRow.CancelEdit()
                        If Not boolValidationIgnore Then
                            Throw New ApplicationException(String.Format("Key field column '{0}', had an invalid value of {1}. Record has not been added.", col.ColumnNameTranslated, va))
                        Else
                            boolAbortAdd = True
                        End If
                    End If
                    'Log Column errors if needed
                    If Not IsNothing(TableConversionProblems) Then
                        If Not boolValidationIgnore AndAlso col.DefaultValue IsNot Nothing Then
                            msg = String.Format("Value ({0}) is not valid in target version and has been removed. Default value is {2}. ({1})", va, msg, col.DefaultValue.ToString)
                        Else
                            msg = String.Format("Value ({0}) is not valid in target version and has been removed. ({1})", va, msg)
                        End If
                        Dim strError As String = String.Format("Record ID {0}: Column '{1}' - {2}", ID, col.ColumnNameTranslated, msg)
                        ' Each identical problem text is recorded once.
                        If Not TableConversionProblems.Contains(strError) Then TableConversionProblems.Add(strError)
                    End If
                    If boolAbortAdd Then Return
                    ' On a validation failure the column keeps its existing or default value, and
                    ' the remaining columns are still set.
                    Continue For 'Column value validation failed so don't change value
                End If
#End Region

                'Need to disable the readonly flag of the column as otherwise you get an error when adding
                Dim boolReadOnlyState As Boolean = False
                If col.ReadOnly Then
                    boolReadOnlyState = True
                    col.ReadOnly = False
                End If

                'Truncate text if required
                If col.MaxLength >= 0 Then
                    ' Try to truncate if it a string the column is too big
                    If TypeOf col Is MXColumnStringBase OrElse TypeOf col Is MXColumnText Then
                        Dim strText As String = CStr(va)
                        If strText.Length > col.MaxLength Then
                            'Truncate string
                            va = strText.Substring(0, col.MaxLength)
                            If Not IsNothing(TableConversionProblems) Then
                                Dim strError = String.Format("Record ID {0}: Column '{1}' truncated from ({2}) to {3}", ID, col.ColumnNameTranslated, strText, va)
                                If Not TableConversionProblems.Contains(strError) Then TableConversionProblems.Add(strError)
                            End If
                        End If
                    End If
                End If

                DtaRow(col) = va

                'Put readonly state back again
                If boolReadOnlyState Then col.ReadOnly = True
            End If
        Next

        ' Only the presence of the _FORCE key matters; its value is never read.
        If NameValuePairs.ContainsKey("_FORCE") Then blnForceAddToDatabase = True

        Try
            'Check for hasErrors so invalid add record problems with column conversion logging
            'Errors should only occur if the function is being called directly without all validation checks carried out, so this
            'is only needed from import (fail) or patch (overkill - should detect errors elsewhere) conversion.
            If DtaRow.HasErrors Then
                Dim ColumnsInError As DataColumn()
                ColumnsInError = DtaRow.GetColumnsInError()

                Dim Column As MXColumn
                Dim ObjInvalidValue As Object
                For Each Column In ColumnsInError
                    ObjInvalidValue = DtaRow(Column)
                    DtaRow(Column) = Column.DefaultValue
                    Dim strProblem = String.Format("Record ID {0}: Column {1} set to default value({2}). Original Value = {3}", ID, Column.ColumnNameTranslated, DtaRow(Column), ObjInvalidValue)
                    m_Logger.Warn(strProblem)
                    If Not IsNothing(TableConversionProblems) AndAlso Not TableConversionProblems.Contains(strProblem) Then TableConversionProblems.Add(strProblem)
                Next
            End If

            'add the datarow into the mxtable if there is no error
            If Not DtaRow.HasErrors Then
                'Get PLU into bands using the correct method for the Table
                If Not UpdatingExistingRecord Then
                    ProcessDataRowBeforeAdding(DtaRow) 'This call is only needed when a new row is to be added
                    Rows.Add(DtaRow)
                End If

                'All done set change flag and end the edit of the row (if logging only accept the changes - need to keep the changes to propogate and then reset the flags - only used when running a patch conversion).
                If AcceptChanges Then
                    SetRowChangeFlag(DtaRow, GalrorenCol.INT_CF_UNCHANGED, DateTime.MinValue, True, False)
                    DtaRow.EndEdit()
                    DtaRow.AcceptChanges()
                ElseIf blnForceAddToDatabase Then
                    DtaRow.EndEdit()
                    DtaRow.AcceptChanges()
                ElseIf UpdatingExistingRecord Then
                    'If Updating a record only replace values if some of them have changes otherwise cancel edit
                    If Not CheckRowForDifferences(DtaRow) Then
                        DtaRow.CancelEdit()
                        DtaRow.RejectChanges()
                    Else
                        DtaRow.EndEdit()
                        DtaRow.AcceptChanges()
                    End If
                End If

                CorrectRecordsInPLUSCHEME(DtaRow)

                'Check for parent data 
                CheckAndCreateParentData(DtaRow)
                'And propogate flag back to PLUINBAND table if required
                PropogatePLUinBandChangeFlag(DtaRow)
            End If
        Catch ex As ConstraintException
            'Failsafe as many reasons why we can be here
            m_Logger.Error(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Marks the other scheme records of the same PLU as deleted.
    ''' </summary>
    ''' <param name="DtaRow"></param>
    ''' <remarks></remarks>
    Private Sub CorrectRecordsInPLUSCHEME(DtaRow As DataRow)
        ' The key values go into the filter without quotes, so DID, PLU and TSID must be values
        ' that a DataTable expression reads as literals.
        If ShortName = STR_PLUSCHEME_SHORTNAME Then
            Dim colDID As String = GetColumnLongName("DID")
            Dim colPLU As String = GetColumnLongName(STR_PLU_SHORTNAME)
            Dim colTSID As String = GetColumnLongName("TSID")

            'Get the other scheme rows for the same PLU that are not already deleted
            Dim sfilter As String = String.Format("[{0}] = {1} AND [{2}] = {3} AND [{4}] <> {5} AND [{6}] <> 2", colDID, DtaRow(colDID), colPLU, DtaRow(colPLU), colTSID, DtaRow(colTSID), "_CF")
            Dim dstRow As DataRow() = Me.Select(sfilter)
            For Each rowAlias As DataRow In dstRow
                ' Other schemes of the same PLU are flagged 2 (deleted), so a PLU is left with
                ' only the scheme just added.
                SetRowChangeFlag(rowAlias, GalrorenCol.INT_CF_DELETED, DateTime.MinValue, True, False)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Propogate the change flag from a PLU table into a PLUinBAND table if an update is carried out to a PLU.
    ''' </summary>
    ''' <param name="DtaRow"></param>
    ''' <remarks></remarks>
    Private Sub PropogatePLUinBandChangeFlag(DtaRow As DataRow)
        If ShortName = STR_PLU_SHORTNAME Then
            Dim colDID As String = GetColumnLongName("DID")
            Dim colPLU As String = GetColumnLongName(STR_PLU_SHORTNAME)

            'Get list of corresponding PLUINBAND rows - Only the change flag is required
            Dim sfilter As String = String.Format("[{0}] = {1} AND [{2}] = {3} AND [{4}] <> 1", colDID, DtaRow(colDID), colPLU, DtaRow(colPLU), "_CF")
            ' The table's DataSet must be an MXDatabase, or the cast throws.
            Dim dstPLUInBandTable As MXTable = CType(DataSet, MXDatabase).GetPLUInBandTable()
            Dim dstRows As DataRow() = dstPLUInBandTable.Select(sfilter)
            For Each rowPIB As DataRow In dstRows
                SetRowChangeFlag(rowPIB, GalrorenCol.INT_CF_CHANGED, DateTime.MinValue, True, False)
            Next
        End If

    End Sub
#End Region

#Region "Import Function"

    Public Function ImportTable(SourceTable As MXTable, ByRef TableImportProblems As List(Of String)) As Boolean
        If SourceTable.ShortName <> ShortName Then
            ' Import only works between tables with the same short name.
            Throw New ApplicationException(String.Format("Table being imported ({0}) does not have a the same shortname as the table being imported into {1}", SourceTable.ShortName, ShortName))
        End If
        m_Logger.DebugFormat("{0} has {1} rows to import", SourceTable.ShortName, SourceTable.Rows.Count)
        Dim intImportCount As Integer
        Dim boolImportOK As Boolean = True

        Try
            Select Case ShortName
                Case STR_PLU_EDITOR_CUSTOMISATION_SHORTNAME
                    ' The PLU editor customisation table is emptied first, so the import replaces
                    ' its contents completely. An empty source leaves it empty.
                    Rows.Clear()
            End Select

            For Each SourceRow As DataRow In SourceTable.Rows
                ' A failing row is recorded and the import goes on with the next row.
                ' TableImportProblems must not be Nothing.
                Try
                    If (ImportRow(SourceRow, TableImportProblems)) Then intImportCount += 1
                Catch ex As DirectoryNotFoundException
                    m_Logger.Error(ex)
                    TableImportProblems.Add(ex.Message)
                    boolImportOK = False
                Catch ex As Exception
                    m_Logger.Error(ex)
                    TableImportProblems.Add(ex.ToString)
                    boolImportOK = False
                End Try
            Next
        Finally
            m_Logger.DebugFormat("Imported {0} records from table {1}", intImportCount, SourceTable.ShortName)
        End Try

        Return boolImportOK
    End Function

    ''' <summary>
    ''' Imports a record into a table. Returns true if the record is added or updated - false
    ''' if the record is already identical, or otherwise not added or updated.
    ''' </summary>
    ''' <param name="RowToImport"></param>
    ''' <param name="TableImportProblems"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ImportRow(RowToImport As DataRow, ByRef TableImportProblems As List(Of String)) As Boolean

        Dim OriginalRow As DataRow = Nothing
        Dim ID As String = "" 'Will hold the ID of the row 
        Dim OriginalRowLoaded As Boolean

        'Determine the Index column and make sure key is unique
        If Index.Count > 0 Then
            Dim KeyValues As New Dictionary(Of String, String)
            For Each strCol As String In Index
                KeyValues.Add(strCol, CStr(RowToImport(strCol)))
            Next
            ' The key values are joined with semicolons for logging. For example, 1 and 100 give
            ' 1;100.
            ID = String.Join(";", KeyValues.Values.ToArray())
            OriginalRow = FindRow(KeyValues)
        ElseIf Index.Count = 0 And Rows.Count > 0 Then
            'Single record table
            OriginalRow = Rows(0)
        End If

        ' Source rows flagged 2 (deleted) return True without being imported. A matching target
        ' row is left as it is.
        If CInt(RowToImport("_CF")) = GalrorenCol.INT_CF_DELETED Then
            m_Logger.Debug("Row being imported has is marked for deletion ID = " & ID)
            Return True
        End If

        If IsNothing(OriginalRow) Then
            m_Logger.DebugFormat("Importing record in table {0} into a new row. ID = {1}", ShortName, ID)
            OriginalRow = NewRow()
            OriginalRowLoaded = False
        Else
            m_Logger.DebugFormat("Importing record in table {0} into a existing row. ID = {1}", ShortName, ID)
            ' Committing first makes the Original version hold the values from before the import.
            ' ImportFile reads the old file name from it so it can delete that file.
            OriginalRow.AcceptChanges()
            OriginalRow.BeginEdit()
            OriginalRowLoaded = True
        End If

        'Reset values with the correct names
        Dim boolValueChanged As Boolean

        For Each Column As MXColumn In Columns

            Select Case Column.ShortName
                Case "_CF"
                    'Do nothing - do not import any changeflags with data - reset with the data
                Case "_TS"
                    'Timestamps are not imported
                Case Else
                    If RowToImport.Table.Columns.Contains(Column.ColumnName) Then
                        Dim boolReadOnlyState As Boolean = Column.ReadOnly
                        Try
                            'Need to disable the readonly flag of the column as we are setting a new value that will not change or affect any addrecord routines.
                            Column.ReadOnly = False
                            ' Values are compared as text, so DBNull and an empty string count as
                            ' equal and are not copied.
                            If OriginalRow.Item(Column.ColumnName).ToString <> RowToImport.Item(Column.ColumnName).ToString Then
                                OriginalRow(Column.ColumnName) = RowToImport(Column.ColumnName)
                                boolValueChanged = True
                            End If
                        Finally
                            ' Finally puts the read-only flag back even if the assignment throws.
                            Column.ReadOnly = boolReadOnlyState
                        End Try
                    End If
            End Select

        Next

        If OriginalRowLoaded And Not boolValueChanged Then
            ' Keyboard, label format, sub-keyboard and media rows go on even when no value
            ' changed, so their referenced files are still copied.
            Select Case ShortName
                Case STR_KEYBOARD_SHORTNAME
                Case STR_LABEL_FORMAT_SHORTNAME
                Case STR_SUB_KEYBOARDS_SHORTNAME
                Case STR_MEDIA_SHORTNAME
                Case Else
                    m_Logger.Debug("Row is identical as the one being imported ID = " & ID)
                    ' RejectChanges brings the row back to the state committed before the import.
                    OriginalRow.EndEdit()
                    OriginalRow.RejectChanges()
                    Return False 'all values are identical, don't import this record
            End Select
        End If

        ' Columns in error are reset to their defaults and reported, and the call returns False. A
        ' new row is not added.
        If OriginalRow.HasErrors Then
            m_Logger.Debug("Row being imported has errors ID = " & ID)
            Dim ColumnsInError As DataColumn()
            ColumnsInError = OriginalRow.GetColumnsInError()

            Dim Column As MXColumn
            Dim ObjInvalidValue As Object
            For Each Column In ColumnsInError
                ObjInvalidValue = OriginalRow(Column)
                OriginalRow(Column) = Column.DefaultValue
                Dim strProblem = String.Format("Record ID {0}: Column {1} set to default value({2}). Orginal Value = {3}", ID, Column.ColumnNameTranslated, Column.DefaultValue, ObjInvalidValue)
                m_Logger.Debug(strProblem)
                If Not IsNothing(TableImportProblems) AndAlso Not TableImportProblems.Contains(strProblem) Then TableImportProblems.Add(strProblem)
            Next

            Return False
        End If

        'Before actually adding the record need to check if import files need to be adjusted/imported as well
        ImportFile(RowToImport, OriginalRow)

        ' ImportFile has already run, so a file that cannot be copied throws before a new row is
        ' added.
        If Not OriginalRowLoaded Then
            Rows.Add(OriginalRow)
        End If

        OriginalRow.EndEdit()

        m_Logger.Debug("Row imported ID = " & ID)
        Return True

    End Function

    Private Sub ImportFile(SourceRow As DataRow, OriginalRow As DataRow)
        ''We need to copy any files referenced in CLOB columns to the directory of the edited file. For some
        ''types of files (media files referenced by URL link) we need to ''fix up`` the updated file.

        'Do nothing if the record is not a type of table that needs/can adjust file imports.
        Dim DestinationDatabase As MXDatabase = CType(DataSet, MXDatabase)
        Dim SourceDatabase As MXDatabase = CType(SourceRow.Table.DataSet, MXDatabase)
        Dim SourceColumnName As String = Nothing
        Dim SourceFileName As String = Nothing
        Dim DestinationFileName As String = Nothing
        Dim OriginalFileName As String = Nothing

        Select Case ShortName
            Case STR_MEDIA_SHORTNAME
                SourceColumnName = GetColumnLongName("MSFNAME")

                'Point the MSFNAME reference at the media directory of this database
                SourceFileName = CStr(SourceRow(SourceColumnName))
                Dim intMediaIndex As Integer = SourceFileName.IndexOf("\Data\Media")
                ' The database file's folder is taken and two levels are climbed, then the part
                ' from \Data\Media on is added. For example, database D:\S\A\B\db.xml and source
                ' C:\X\Data\Media\a.jpg give D:\S\A\B\..\..\Data\Media\a.jpg. The match is
                ' case-sensitive, and a path without \Data\Media makes Substring throw.
                DestinationFileName = String.Format("{0}\..\..{1}", Path.GetDirectoryName(DestinationDatabase.Filename), SourceFileName.Substring(intMediaIndex))
                EnsureWithinFolder(String.Format("{0}\..\..\Data\Media", Path.GetDirectoryName(DestinationDatabase.Filename)), DestinationFileName)
                ' The source row is rewritten so that it points at the destination media folder.
                SourceRow.BeginEdit()
                SourceRow(SourceColumnName) = DestinationFileName
                SourceRow.EndEdit()

                ' Only a row loaded from this table has an Original version, so a new row never
                ' deletes a file.
                If OriginalRow.HasVersion(DataRowVersion.Original) Then OriginalFileName = CStr(OriginalRow(SourceColumnName, DataRowVersion.Original))
            Case STR_LABEL_FORMAT_SHORTNAME
                SourceColumnName = GetColumnLongName("CLOBFILE")
                ' File names are relative to the design folder. A name that resolves outside that
                ' folder, such as ..\x.lbl, throws ArgumentException, and ImportTable records it
                ' for that row.
                SourceFileName = EnsureWithinFolder(SourceDatabase.LabelDesignLocation, Path.Combine(SourceDatabase.LabelDesignLocation, CStr(SourceRow(SourceColumnName))))
                DestinationFileName = EnsureWithinFolder(DestinationDatabase.LabelDesignLocation, Path.Combine(DestinationDatabase.LabelDesignLocation, CStr(SourceRow(SourceColumnName))))
                If OriginalRow.HasVersion(DataRowVersion.Original) Then
                    OriginalFileName = EnsureWithinFolder(DestinationDatabase.LabelDesignLocation, Path.Combine(DestinationDatabase.LabelDesignLocation, CStr(OriginalRow(SourceColumnName, DataRowVersion.Original))))
                End If
            Case STR_KEYBOARD_SHORTNAME
                SourceColumnName = GetColumnLongName("CLOB")
                SourceFileName = EnsureWithinFolder(SourceDatabase.KeyboardDesignLocation, Path.Combine(SourceDatabase.KeyboardDesignLocation, CStr(SourceRow(SourceColumnName))))
                DestinationFileName = EnsureWithinFolder(DestinationDatabase.KeyboardDesignLocation, Path.Combine(DestinationDatabase.KeyboardDesignLocation, CStr(SourceRow(SourceColumnName))))
                If OriginalRow.HasVersion(DataRowVersion.Original) Then
                    OriginalFileName = EnsureWithinFolder(DestinationDatabase.KeyboardDesignLocation, Path.Combine(DestinationDatabase.KeyboardDesignLocation, CStr(OriginalRow(SourceColumnName, DataRowVersion.Original))))
                End If
            Case Else
        End Select

        If SourceColumnName IsNot Nothing Then
            ' The old file is deleted before the copy, so when the old and new names match, the
            ' file is replaced by the source copy.
            If Not String.IsNullOrEmpty(OriginalFileName) AndAlso File.Exists(OriginalFileName) Then
                m_Logger.Debug("Deleting existing file before copy " & OriginalFileName)
                DeleteFile(OriginalFileName)
            End If
            m_Logger.DebugFormat("Importing file {0} to {1}", SourceFileName, DestinationFileName)
            FileCopy(SourceFileName, DestinationFileName)
        End If
    End Sub

    Private Shared Function EnsureWithinFolder(BaseFolder As String, FilePath As String) As String
        ' The base gets exactly one trailing separator, so C:\Media does not accept C:\MediaOld\x.
        ' An empty base means the current directory, and the comparison ignores case.
        Dim strBase As String = Path.GetFullPath(If(String.IsNullOrEmpty(BaseFolder), ".", BaseFolder)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        If Not Path.GetFullPath(FilePath).StartsWith(strBase, StringComparison.OrdinalIgnoreCase) Then
            Throw New ArgumentException(String.Format("File {0} is not inside the folder {1}.", FilePath, strBase))
        End If
        ' The path is returned exactly as passed in, not in its resolved full form.
        Return FilePath
    End Function

    Private Function CheckRowForDifferences(DtaRow As DataRow) As Boolean
        'Returns True if a difference is detected, False otherwise
        For Each Col As MXColumn In Columns
            ' Columns marked internal-use are ignored, except the change flag _CF. A change made
            ' only to a hidden column does not count as a difference.
            If Not Col.InternalUseOnly Or Col.ColumnName = "_CF" Then
                ' During an edit the default version is Proposed, so this compares the new values
                ' with those committed before the edit began. A row without an Original version is
                ' compared with itself and shows no difference.
                Dim vs As DataRowVersion = If(DtaRow.HasVersion(DataRowVersion.Original), DataRowVersion.Original, DataRowVersion.Current)
                If DtaRow(Col) Is DBNull.Value Or DtaRow(Col, vs) Is DBNull.Value Then
                    'If a column value was null it may actually return a string but can be compared to a null value, but cannot be called with T(x)
                    'So need this code to check for a null value of an original or DBnull value
                    If DtaRow(Col) IsNot DtaRow(Col, vs) Then
                        'The row is differnt so stay in edit mode so we don't overwrite existing data for a invisible (internal) column
                        Return True
                    End If
                ElseIf Not Object.Equals(DtaRow(Col), DtaRow(Col, vs)) Then
                    'The row is differnt so stay in edit mode so we don't overwrite existing data for a invisible (internal) column
                    Return True
                End If
            End If
        Next

        'All columns have been checked so return there is no difference to the row content when that subset of columns was first called
        Return False

    End Function

    ''' <summary>
    ''' Missing parent records are created only for message category parents, using the child's key
    ''' values. If any key value fails validation, no parent is created.
    ''' </summary>
    Private Sub CheckAndCreateParentData(Row As DataRow)
        Dim Relation As DataRelation
        Dim ParenTables As MXTable
        For Each Relation In ParentRelations
            Try
                'Check for Message table for now but in future this should be a property flagging type of table and a usebase key that is not in a cnnstraint
                ParenTables = CType(Relation.ParentTable, MXTable)
                Select Case ParenTables.ShortName
                    Case STR_MESSAGECATEGORY_SHORTNAME
                        'Check if row required exists
                        Dim ParentRow As DataRow = Row.GetParentRow(Relation)
                        If ParentRow Is Nothing Then
                            m_Logger.TraceFormat("Creating missing parent record. ChildTable = {0}ParentTable = {1}", ShortName, ParenTables.ShortName)
                            Dim NameValuePairs As New Dictionary(Of String, Object)
                            Dim boolEverythingOK As Boolean = True
                            For intIndex As Integer = 0 To Relation.ParentColumns.Count - 1
                                Dim parentCol As MXColumn = CType(Relation.ParentColumns(intIndex), MXColumn)
                                Dim ParentValue As Object = Row(Relation.ChildColumns(intIndex))
                                Dim ValidationMessage As String = ""
                                If parentCol.ValidateValue(ParentValue, ValidationMessage) Then
                                    m_Logger.TraceFormat("   {0} = {1}", parentCol.ShortName, ParentValue)
                                    NameValuePairs.Add(parentCol.ShortName, ParentValue)
                                Else
                                    m_Logger.DebugFormat("Validation error when setting {0} to {1}. Error was: {2}", parentCol.ShortName, ParentValue, ValidationMessage)
                                    boolEverythingOK = False 'Error is logged into the database column is not changed.
                                    Exit For
                                End If
                            Next
                            If boolEverythingOK Then
                                ParenTables.AddRecord(NameValuePairs, Nothing, False, False)
                            End If
                        End If
                End Select
            Catch ex As Exception
                ' A failure on one relation is logged and the remaining relations are still
                ' checked.
                m_Logger.Error("Error when adding parent record using data relation " & Relation.RelationName, ex)
            End Try
        Next

    End Sub

    Public Function FindRow(ID As Dictionary(Of String, String)) As DataRow
        ' A null or empty ID finds no row.
        If ID Is Nothing Then
            Return Nothing
        End If
        If ID.Count = 0 Then
            Return Nothing
        End If

        Dim IndexValues As New ArrayList
        Dim strKey As String
        Dim FoundRow As DataRow = Nothing
        strKey = ""

        If Index.Count > 0 Then
            For Each strCol As String In Index
                Try
                    Dim strShortName As String = CType(Columns(strCol), MXColumn).ShortName
                    Dim ColumnType As System.Type = Columns(strCol).DataType
                    ' String key values are converted to the column type, so 0042 in an Int32
                    ' column looks up 42.
                    Dim objValue As Object = Convert.ChangeType(ID(strCol), ColumnType)
                    IndexValues.Add(objValue)
                    If strKey <> "" Then
                        strKey &= ","
                    End If
                    If IndexValues(IndexValues.Count - 1).ToString <> "0" And strShortName <> "MID" Then
                        strKey = strKey & IndexValues(IndexValues.Count - 1).ToString.TrimStart("0"c)
                    Else
                        strKey &= IndexValues(IndexValues.Count - 1).ToString
                    End If
                Catch ex As KeyNotFoundException
                    ' A key column that is missing from ID is looked up as 0.
                    IndexValues.Add(0)
                End Try
            Next

            Try
                FoundRow = Rows.Find(IndexValues.ToArray)
            Catch ex As Exception
                m_Logger.Trace("Row not found")
            End Try
        ElseIf Rows.Count > 0 And SingleRecord Then
            FoundRow = Rows(0)
        End If

        Return FoundRow
    End Function
#End Region

End Class
