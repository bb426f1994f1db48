Option Strict On
Option Explicit On

Imports log4net
Imports GalleNix
Imports System.Linq
Imports System.Collections.Generic
Imports System.Data
Imports System.IO

Partial Public Class MXTable
    Inherits System.Data.DataTable
    Implements System.ComponentModel.INotifyPropertyChanged

    Private Function ProcessNameValuePairsBeforeAdd(ByRef NameValuePairs As Dictionary(Of String, Object)) As Boolean
        Try
            Select Case ShortName
                Case STR_MACH_SHORTNAME
                    Dim MID As Object

                    If NameValuePairs.ContainsKey("MID") Then
                        MID = NameValuePairs("MID")
                        ' Only an empty string is rejected. Nothing or non-string MID values pass
                        ' through.
                        If TypeOf MID Is String AndAlso CStr(MID) = "" Then
                            'ignore blank records
                            'our indexing system gets screwed otherwise.
                            'V50 IM or XS and no id in MACH record
                            m_Logger.Warn("ingoring row from MACH table with blank MID value")
                            Return False
                        End If
                    End If

                    Select Case getScaleType()
                        Case "M SERIES", "IM SERIES", "XS SERIES", "XSM SERIES"
                            'V50+
                            'the MID field has been swapped with the SN field.  This makes sense as SN is what we search against in the NI side.

                            'We don't want to import machine records without a serial number (e.g configured machine in the office.)

                            Dim IV44MID As String
                            Dim V50SerialNumber As String
                            V50SerialNumber = ""
                            If Not NameValuePairs.ContainsKey("MID") Then
                                m_Logger.Warn("Machine record does not contain MID therefore we cannot import it.")
                                Return False
                            End If
                            IV44MID = CStr(NameValuePairs("MID"))

                            If NameValuePairs.ContainsKey("SN") Then
                                V50SerialNumber = CStr(NameValuePairs("SN"))
                            Else
                                m_Logger.Warn("Machine record does not contain serial number therefore we cannot import it.")
                                Return False
                            End If

                            ' The incoming serial number becomes MID. The old MID is kept in MIDS
                            ' only when it has no colon. A record without a MID key is skipped
                            ' above.
                            NameValuePairs("MID") = V50SerialNumber

                            If IV44MID.Contains(":") = False Then
                                NameValuePairs.Item("MIDS") = IV44MID
                            End If

                        ' MID is left unchanged here. SN is filled from MID only when the record
                        ' has no SN of its own.
                        Case "XM SERIES", "XT SERIES"
                            'XM/XT record, SN is tagged on the column rather than being a separate value
                            Dim deviceid As String = CStr(NameValuePairs("MID"))
                            If Not NameValuePairs.ContainsKey("SN") Then
                                NameValuePairs.Add("SN", deviceid)
                            End If
                    End Select
                    Return True

                Case STR_PLU_SHORTNAME

                    'transform the promo type field value to whatever the new system is.
                    If NameValuePairs.ContainsKey("PRT") Then
                        ' PRT keeps the original value even after the entry is reset to 0, so the
                        ' check for 12 below still sees the imported type. A non-numeric PRT makes
                        ' CInt throw.
                        Dim PRT = CInt(NameValuePairs("PRT"))
                        If GalrorenCol.INT_FREQUENT_SHOPPER_IDS.Contains(PRT) Then
                            'change type FREQUENT_SHOPPER to none
                            NameValuePairs("PRT") = 0
                            NameValuePairs("PC") = 0
                            m_Logger.Debug("disabling frequent shopper promo")
                        End If

                        ' Assigning through the indexer adds PB1 if it is absent. Unlike PT below,
                        ' it is set whether or not the record carried it.
                        If PRT = 12 Then
                            'v2.x do not import buy one get one free or price marked data, unless the record is a v5 record.
                            NameValuePairs("PB1") = 0
                        End If

                    End If

                    'negative FLAG
                    If NameValuePairs.ContainsKey("PB") Then
                        Dim PB = CInt(NameValuePairs("PB"))
                        If PB = GalrorenCol.NegativeByCountEnum.Enabled Then 'negative
                            'check PLU_TARE = 99
                            If NameValuePairs.ContainsKey("PT") Then
                                ' PT is overwritten only if the record already has it. A negative
                                ' PLU without PT gets no tare set.
                                NameValuePairs("PT") = GalrorenCol.INT_NEGATIVE_BY_COUNT_PRODUCT_TYPE_VALUE
                                m_Logger.Debug("Setting PT to 99 for a negative PLU")
                            End If

                        End If
                    End If
                    Return True

                Case STR_FUNCTION_SHORTNAME
                    'This code changes the function ID of a FCT table record that is of type
                    '102 (Alternate login) to the te function ID of one the same type, that already
                    'exists in the database.
                    '
                    'This is needed to prevent a conflict with the alternate login records that are
                    'generated by the system when the database is first built (with ID 24).
                    If NameValuePairs.ContainsKey("FCT") Then
                        If CType(NameValuePairs.Item("FCT"), Integer) = GalrorenCol.INT_FUNCTION_102 Then 'alternate login
                            Dim nameOfFNIDRowInSourceDataBase = GetColumnLongName("FNID")
                            Dim nameOfFCTRowInSourceDataBase = GetColumnLongName("FCT")

                            Dim AlternateLoginRow As DataRow
                            ' Only the first non-error row of type 102 is used. It is that
                            ' existing row's FNID that changes to the incoming FNID; the incoming
                            ' record is left as it is.
                            AlternateLoginRow = (From R As DataRow In Rows.Cast(Of DataRow)()
                                        Where Not R.HasErrors AndAlso
                                        CInt(R(nameOfFCTRowInSourceDataBase)) = GalrorenCol.INT_FUNCTION_102
                                        Select R).FirstOrDefault

                            If AlternateLoginRow IsNot Nothing Then
                                m_Logger.DebugFormat("Function type 102 already exists (ID: {0}). Changing it's ID to match the one being added ({1})", AlternateLoginRow(nameOfFNIDRowInSourceDataBase), NameValuePairs.Item("FNID"))
                                ' The key change is made as one edit. Constraint checks on FNID
                                ' apply when EndEdit runs.
                                AlternateLoginRow.BeginEdit()
                                AlternateLoginRow(nameOfFNIDRowInSourceDataBase) = NameValuePairs.Item("FNID")
                                AlternateLoginRow.EndEdit()
                            End If
                        End If
                        Return True
                    Else
                        Return True
                    End If

                Case STR_FUNCTIONINROLE_SHORTNAME
                    'This code removes the security from a function in role record that is for a function
                    '102 (Alternate login).
                    'to prevent that a user is created that will allow the user to use
                    'the old password -- which is the default behaviour of this sort of record
                    'The system will generate this at the right point.
                    If NameValuePairs.ContainsKey("FNID") Then
                        Dim FNCT = DirectCast(DataSet, MXDatabase).GetFunctionTable()
                        If FNCT IsNot Nothing Then
                            ' This long name comes from this table but is used to read FNCT rows.
                            ' FNID must therefore have the same long name in both tables.
                            Dim nameOfFNIDRowInSourceDataBase = GetColumnLongName("FNID")
                            Dim nameOfFCTRowInSourceDataBase = FNCT.GetColumnLongName("FCT")

                            Dim FunctionType = CInt(NameValuePairs.Item("FNID"))

                            Dim AlternateLoginRow As DataRow
                            AlternateLoginRow = (From R As DataRow In FNCT.Rows.Cast(Of DataRow)()
                                        Where Not R.HasErrors AndAlso
                                        CInt(R(nameOfFNIDRowInSourceDataBase)) = FunctionType
                                        Select R).FirstOrDefault


                            If AlternateLoginRow IsNot Nothing AndAlso
                                    CInt(AlternateLoginRow(nameOfFCTRowInSourceDataBase)) = GalrorenCol.INT_FUNCTION_102 Then
                                'function type 102;  alternate login
                                'don't import the security.
                                m_Logger.Debug("Removing security for function type 102.")
                                ' Rejects the whole function-in-role record, not only its security
                                ' fields, when the referenced function has type 102.
                                Return False
                            End If

                        End If
                    End If
                    Return True

                Case STR_ADVERT_SHORTNAME
                    'DESC does not exist in v50+
                    'generate it based upon ACP
                    If NameValuePairs.ContainsKey("ACP") And NameValuePairs.ContainsKey("DESC") = False Then

                        ' maxLength is 0 when the table has no text-type DESC column.
                        Dim maxLength = (From Col As MXColumn In Me.Columns.Cast(Of MXColumn)()
                                 Where Col.ShortName = "DESC" AndAlso
                                     Col.ColumnType = "T"
                                 Select CInt(Col.MaxLength2)).FirstOrDefault

                        Dim acpText = NameValuePairs("ACP").ToString
                        Dim descText As String = Globals.SafeSubstring(acpText, 0, maxLength)
                        NameValuePairs.Add("DESC", descText)
                    End If

                    Return True

                Case STR_OFFERS_SHORTNAME
                    ' Both keys must be present. MPT is compared as text, so only a value whose
                    ' ToString is exactly "2" or "3" is converted.
                    If NameValuePairs.ContainsKey("MPT") And NameValuePairs.ContainsKey("MOV") Then
                        '2 = percent, 3 = percent off
                        '2 = value off, 3 = value of
                        Select Case NameValuePairs("MPT").ToString
                            Case "2"
                                'V50+
                                'value   v2.x
                                '12345 = 123.45%
                                Dim column As MXColumnDecimal
                                'decimal as MXColumn
                                column = TryCast(Columns.Item(GetColumnLongName("MOV")), MXColumnDecimal)
                                Dim decimalplaces = column.getNumberOfDecimalPlaces
                                ' Multiplies by 10^decimal places and divides by 100. With 2
                                ' decimal places the factor is 1, so the value is unchanged. With
                                ' 4 decimal places the factor is 100, so 12.5 becomes 1250. MOV
                                ' must be an MXColumnDecimal here, or the line above leaves column
                                ' as Nothing.
                                NameValuePairs("MOV") = CDbl(CDec(NameValuePairs("MOV")) * (10 ^ decimalplaces) / 100)
                            ' MPT 3 multiplies by 100, so 12.34 becomes 1234.
                            Case "3"
                                'V50+
                                'value   v2.x
                                '1234     12.34%
                                NameValuePairs("MOV") = CDec(NameValuePairs("MOV")) * 100
                        End Select
                    End If
                    Return True

                Case STR_NUTRIENT_DEFINITION_SHORTNAME
                    'remove all XML/ABML tags
                    If NameValuePairs.ContainsKey("LGM") Then
                        NameValuePairs("LGM") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("LGM")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If
                    If NameValuePairs.ContainsKey("MGM") Then
                        NameValuePairs("MGM") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("MGM")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If
                    If NameValuePairs.ContainsKey("HGM") Then
                        NameValuePairs("HGM") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("HGM")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If
                    If NameValuePairs.ContainsKey("NGM") Then
                        NameValuePairs("NGM") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("NGM")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If
                    Return True

                Case STR_PRODUCT_NUTRIENTS_SHORTNAME
                    'remove all XML/ABML tags

                    If NameValuePairs.ContainsKey("SSD") Then
                        NameValuePairs("SSD") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("SSD")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If
                    If NameValuePairs.ContainsKey("SPD") Then
                        NameValuePairs("SPD") = EditorManager.RemoveXMLABML(CStr(NameValuePairs("SPD")), EditorManager.LineFeedReplacementEnum.CRLF)
                    End If

                    Return True

                Case Else

                    Return True

            End Select


        Finally
            ' Runs on every exit path, including the Return False paths and exceptions. So the
            ' description entry is added to the dictionary even for records that are rejected.
            SetDefaultRecordDescription(NameValuePairs)
        End Try

    End Function

    Private Shared Sub ProcessDataRowBeforeAdding(ByRef Row As DataRow)
        If Row.RowState <> DataRowState.Detached Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sets the value of the 'Description' column in a timestamped table.
    ''' This is removed as a concept from V5.
    ''' </summary>
    Private Sub SetDefaultRecordDescription(ByRef NameValuePairs As Dictionary(Of String, Object))
        Select Case ShortName
            ' PLU and PLU editor records never get a default description.
            Case STR_PLU_SHORTNAME, STR_PLU_EDITOR_CUSTOMISATION_SHORTNAME
                'Don't leave PLU records with the default description, this was done clientside

            Case Else
                'Try to find the 'Description' field. 
                'In USA style code, this is _c1251
                If Index.Count > 0 Then
                    ' A match on the long name is preferred, with the short name as fallback.
                    ' Identity columns are never used.
                    Dim DescriptionColumnName As String = (From Col As MXColumn In Me.Columns.Cast(Of MXColumn)()).Where(Function(C) Not C.IsIdentity AndAlso
                                                                                     {"Description", "Desc"}.Contains(C.ColumnName)).
                                                                                     Select(Function(C) C.ColumnName).FirstOrDefault
                    If DescriptionColumnName Is Nothing Then DescriptionColumnName = (From Col As MXColumn In Me.Columns.Cast(Of MXColumn)()).Where(Function(C) Not C.IsIdentity AndAlso
                                                                                 {"Description", "Desc"}.Contains(C.ShortName)).
                                                                                 Select(Function(C) C.ColumnName).FirstOrDefault

                    If DescriptionColumnName IsNot Nothing Then
                        'initialise description field so we can use it later
                        If NameValuePairs.ContainsKey(DescriptionColumnName) = False Then NameValuePairs.Add(DescriptionColumnName, "")

                        ' A description supplied by the record is kept as it is.
                        If CStr(NameValuePairs(DescriptionColumnName)) = "" Then
                            'v5 +- have pre-generated description
                            'v2.x does not have a pre-generated description
                            '
                            'so, after the record is imported into the database, populate the description
                            'with the key value.  The idea is that the user can then give it a more meaningful
                            'value.
                            Dim sDescription As String

                            Select Case getScaleType()
                                Case "IM SERIES", "M SERIES", "XS SERIES", "XSM SERIES"
                                    'V44 IM description is the key of the PLU.
                                    'Same for the other series.
                                    Select Case ShortName
                                        Case STR_FUNCTION_SHORTNAME
                                            'Function descriptions need to be suffixed with FNID because V2.x function descriptions need to be suffixed with FNID
                                            NameValuePairs(DescriptionColumnName) = Localisation.Translate.GetDataText("FNID" & CStr(CInt(NameValuePairs("FNID"))))
                                        Case STR_MESSAGECATEGORY_SHORTNAME
                                            'Message category descriptions need to be suffixed with STTID
                                            'EXCEPT FOR 4 reserved for global messages
                                            NameValuePairs(DescriptionColumnName) = Localisation.Translate.GetDataText(STR_MESSAGECATEGORY_SHORTNAME & CStr(CInt(NameValuePairs("STTID"))))
                                    End Select

                            End Select

                            ' Falls back to the key-based description when no translation was
                            ' assigned or it came back empty.
                            If CStr(NameValuePairs(DescriptionColumnName)) = "" Then
                                Dim KeyShortNames As New List(Of String)

                                For Each IndexColumn As String In IndexShortNames
                                    ' Key columns missing from the record are skipped, so the
                                    ' description may list fewer values than the key has.
                                    If NameValuePairs.ContainsKey(IndexColumn) Then
                                        KeyShortNames.Add(CStr(NameValuePairs(IndexColumn)))
                                    End If
                                Next

                                ' For example, "Departments" with keys 5 and 2 gives "Departments
                                ' 5,2".
                                Dim sDescriptionWithoutTruncation As String = $"{TableNameTranslatedTruncated} {String.Join(",", KeyShortNames.ToArray)}"

                                Dim DescriptionLength As Integer = (From C As MXColumn In Columns.Cast(Of MXColumn)()
                                                                   Where C.ColumnName = DescriptionColumnName
                                                                   Select CInt(C.MaxLength2)).FirstOrDefault

                                Dim tableNameTranslatedTruncatedLength = TableNameTranslatedTruncated.Length



                                'Add the table name, this isn't actually a waste of space (as is common believe), because the translation is for, e.g. 'menu messages'.
                                sDescription = sDescriptionWithoutTruncation

                                ' Each pass removes one more character from the table name and
                                ' puts "... " before the keys. The first pass adds three
                                ' characters, so the text gets longer before it gets shorter. For
                                ' example, with a limit of 12, "Departments" and keys "5,2" start
                                ' at 15 characters, rise to 17, and end as "Depar... 5,2". If the
                                ' keys plus "... " alone are longer than the limit, the table
                                ' name is dropped and the text is cut to the limit.
                                While sDescription.Length > DescriptionLength AndAlso tableNameTranslatedTruncatedLength > 0
                                    tableNameTranslatedTruncatedLength -= 1
                                    sDescription = $"{TableNameTranslatedTruncated.Substring(0, tableNameTranslatedTruncatedLength)}... {String.Join(",", KeyShortNames.ToArray)}"
                                End While
                                If sDescription.Length > DescriptionLength Then sDescription = Globals.SafeSubstring(sDescription, 0, DescriptionLength)

                                NameValuePairs(DescriptionColumnName) = sDescription

                            End If
                        End If
                    Else
                        m_Logger.TraceFormat("Table {0} does not have a description field", ShortName)
                    End If
                End If
        End Select

    End Sub


    Private Sub TransformColumnNames(ByRef NameValuePairs As Dictionary(Of String, String))
        '2.x to 5.x change of column names for convinience for the users
        'wherever they are using a new MX database's scale extension (previously, users
        'had to configure them accordingly to the scale's version used).
        Select Case getScaleType()
            ' The renaming applies only to these series; other scale types keep the SL names.
            Case "IM SERIES", "M SERIES", "XS SERIES", "XSM SERIES"
                DoTransformColumnName(NameValuePairs, "SL", "ORID")
                DoTransformColumnName(NameValuePairs, "SLH", "ORIDH")
                DoTransformColumnName(NameValuePairs, "SLO", "ORIDO")
                DoTransformColumnName(NameValuePairs, "SLF", "ORIDF")
        End Select
    End Sub

    Private Sub DoTransformColumnName(ByRef NameValuePairs As Dictionary(Of String, String), SourceColumnName As String, TargetColumnName As String)
        If NameValuePairs.ContainsKey(SourceColumnName) Then

            'change the column name
            m_Logger.DebugFormat("Transforming field {0} in {1} to {2}", SourceColumnName, ShortName, TargetColumnName)
            Dim value = NameValuePairs.Item(SourceColumnName)
            NameValuePairs.Remove(SourceColumnName)
            ' If TargetColumnName is already present, Add throws ArgumentException after the
            ' source entry has already been removed.
            NameValuePairs.Add(TargetColumnName, value)

        End If
    End Sub

    Public Sub DeleteRecord(ByVal NameValuePairs As Dictionary(Of String, String))

        Dim KeyValues As New ArrayList
        Dim Record As DataRow = Nothing
        Dim lookforKey As String = ""

        If Index.Count > 0 Then
            For Each sIndex As String In Index
                Try
                    ' Key values are collected in Index order by each column's short name.
                    KeyValues.Add(NameValuePairs(CType(Me.Columns(sIndex), MXColumn).ShortName))
                    If lookforKey <> "" Then lookforKey &= ","
                    If (KeyValues(KeyValues.Count - 1).ToString) <> "0" Then
                        lookforKey &= KeyValues(KeyValues.Count - 1).ToString.TrimStart("0"c)
                    Else
                        lookforKey &= KeyValues(KeyValues.Count - 1).ToString
                    End If

                Catch ex As KeyNotFoundException
                    m_Logger.Error(ex)
                    ' A missing key column is logged and no record is deleted.
                    Exit Sub

                End Try
            Next

            ' Contains and Find match against the table's PrimaryKey. The values must line up with
            ' it in count and order.
            If Rows.Contains(KeyValues.ToArray) Then
                Record = Rows.Find(KeyValues.ToArray)
            End If
        Else
            ' With no index the first row is taken. An empty table has nothing to delete.
            If Rows.Count > 0 Then Record = Rows.Item(0)
        End If

        ' A row still in the Added state is removed outright. Any other row is only marked Deleted
        ' until changes are accepted.
        If Not Record Is Nothing Then Record.Delete()
    End Sub

    ''' <summary>
    ''' Deletes a file - If a thumb file exists for that file it is also delelted.
    ''' </summary>
    ''' <param name="Filename"></param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteFile(ByVal Filename As String)

        Try
            ' The thumb file is only looked for when the main file exists.
            If System.IO.File.Exists(Filename) Then
                Dim fs As New Microsoft.VisualBasic.Devices.Computer
                ' The file goes to the Recycle Bin, and an error dialog may be shown to the user.
                ' Cancelling that dialog throws, and the throw lands in the Catch below.
                fs.FileSystem.DeleteFile(Filename, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                'Delete related thumb file.
                If System.IO.File.Exists(String.Concat(Filename, ".thumb")) Then
                    fs.FileSystem.DeleteFile(String.Concat(Filename, ".thumb"), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                End If
            End If
        Catch ex As Exception
            ' Every failure is logged and swallowed, so callers get no signal that the file is
            ' still there.
            m_Logger.DebugFormat("Failed to delete file {0}", Filename)
            m_Logger.Error(ex)
        End Try


    End Sub

    Public Function CopyRecord(ByVal Row As DataRow, ByVal NewIndexValues As Dictionary(Of String, String)) As DataRow
        Dim NewRow As DataRow = Nothing
        Dim NewKeyValues As New ArrayList
        Dim RowAlreadyExists As Boolean

        If Index.Count > 0 Then
            Dim IndexValueFound As Boolean = False

            For Each Column As String In Index
                'check if the new index values exist in the new row and if they do add them to the key
                '
                'first check if of index values have been over ridden in the NewIndexValues
                If NewIndexValues.ContainsKey(CType(Me.Columns(Column), MXColumn).ShortName) Then
                    ' A key value is taken from NewIndexValues when overridden, otherwise from the
                    ' source row.
                    NewKeyValues.Add(NewIndexValues(CType(Me.Columns(Column), MXColumn).ShortName))
                    IndexValueFound = True
                Else
                    NewKeyValues.Add(Row.Item(Column))
                End If
            Next

            ' Nothing is returned unless at least one index column is given by short name in
            ' NewIndexValues. Child copies stop here too, because they receive the same
            ' dictionary.
            If Not IndexValueFound Then
                'if none of the index values have been over ridden, then don't add this record
                'we assume that the owner wishes to manually add a record
                Return Nothing
            End If

            If Rows.Contains(NewKeyValues.ToArray) Then
                NewRow = Rows.Find(NewKeyValues.ToArray)
                RowAlreadyExists = True
            End If
        Else
            ' Without an index, an existing row is reused only for single-record tables. Otherwise
            ' a new row is always created.
            If Rows.Count > 0 And SingleRecord = True Then
                NewRow = Rows(0)
                RowAlreadyExists = True
            End If
        End If

        If IsNothing(NewRow) Then
            'Record does not exist in the database
            NewRow = Me.NewRow
        End If

        For Each Column As MXColumn In Columns
            Try
                ' Read-only columns keep their current values in an existing row, or their
                ' defaults in a new row.
                If Column.ReadOnly Then
                    'don't copy edited values for readonly fields - they will have been copied from the authorised master edit
                Else
                    ' Any column whose short name is in NewIndexValues is overwritten, not only
                    ' key columns.
                    If NewIndexValues.ContainsKey(Column.ShortName) Then
                        NewRow.Item(Column) = NewIndexValues(Column.ShortName)
                    Else
                        If Row.Table.Columns.Contains(Column.ColumnName) Then
                            If Column.ShortName = "MSFNAME" Then
                                Dim source As String
                                source = CStr(Row.Item(GetColumnLongName("MSFNAME")))
                                ' The image file is copied to a random name in the same folder
                                ' with the same extension, so the two rows never share a file. If
                                ' the source file is missing, the column is not set. The copy is
                                ' made before the row is added and is not removed if adding fails.
                                If File.Exists(source) Then
                                    Dim folder = Path.GetDirectoryName(source)
                                    Dim extension = Path.GetExtension(source)
                                    Dim target As String
                                    target = Path.Combine(folder, Path.GetRandomFileName) + extension
                                    File.Copy(source, target)
                                    NewRow.Item(Column) = target
                                End If

                            Else
                                NewRow.Item(Column) = Row.Item(Column)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                Throw
            End Try

        Next

        Try

            If RowAlreadyExists Then
                ' AcceptChanges makes the row Unchanged and treats the copied values as its
                ' original values. A later DataAdapter update will not see these edits as changes
                ' to write.
                NewRow.AcceptChanges() 'this overwrites existing
            Else
                ' Key or unique clashes raise ConstraintException, which is logged below and
                ' rethrown.
                Rows.Add(NewRow)
            End If

            For Each ChildRelation As DataRelation In ChildRelations
                ' The decision starts as False for each child relation, so any relation that no
                ' case below matches is not copied.
                Dim ShouldAddChildRelation As Boolean = False
                Dim ChildTable As MXTable = DirectCast(ChildRelation.ChildTable, MXTable)


                ' For link tables, only the listed parent and child pairs are skipped; every other
                ' master table copies its link children.
                If ChildTable.LinkTable Then
                    Select Case ShortName
                        Case STR_ADVERT_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_PLUADVERT_SHORTNAME
                                    'Already copied from MMI
                                    'Don't copy masterview link tables, which is only the IAL:ADVT link.
                                    ShouldAddChildRelation = False
                            End Select
                        Case STR_CONT_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_CONTINPLU_SHORTNAME
                                    'Already copied from masterview
                                    ShouldAddChildRelation = False
                            End Select
                        Case STR_FUNCTION_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_FUNCTIONINROLE_SHORTNAME
                                    ShouldAddChildRelation = False
                            End Select
                        Case STR_CONTENTS_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_CONTINPLU_SHORTNAME
                                    'Already copied from masterview
                                    'Don't copy masterview link tables, which is only the xxxCD1:CONT link.
                                    ShouldAddChildRelation = False
                            End Select

                        Case STR_TIME_PERIOD_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_ITEM_TIMEPERIODLINK
                                    ShouldAddChildRelation = False
                            End Select

                        Case STR_TRACE_RECORD_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_ITEM_LOTLINK_SHORTNAME
                                    ShouldAddChildRelation = False
                            End Select

                        Case STR_TRACESCHEME_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_PLUSCHEME_SHORTNAME
                                    ShouldAddChildRelation = False
                            End Select

                        Case Else
                            'Unhandled master view
                            ShouldAddChildRelation = True
                    End Select

                Else
                    ' Non-link children are copied for TRSCH only into TRATT, for DEPT only into
                    ' the default tables, and for BAND always.
                    Select Case ShortName
                        Case STR_TRACESCHEME_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_TRACEATTRIBUTE_SHORTNAME
                                    ShouldAddChildRelation = True

                                Case Else
                                    ShouldAddChildRelation = False

                            End Select


                        Case STR_DEPT_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_DID_DEFAULTS_SHORTNAME, STR_LGID_DEFAULTS_SHORTNAME
                                    ShouldAddChildRelation = True

                                Case Else
                                    ShouldAddChildRelation = False

                            End Select

                            'store managed offers group child row as well when parent PLU was copied.
                        Case STR_PLU_SHORTNAME
                            Select Case ChildTable.ShortName
                                Case STR_OFFERS_PRODUCT_ITEMS_IN_GROUP_SHORTNAME
                                    ' Offer-group item rows of a PLU are not copied; every other
                                    ' non-link child of a PLU is.
                                    ShouldAddChildRelation = False
                                Case Else
                                    ShouldAddChildRelation = True
                            End Select

                        Case STR_BAND_SHORTNAME

                            ShouldAddChildRelation = True

                    End Select
                End If

                If ShouldAddChildRelation Then
                    Dim ChildRows() As DataRow = Row.GetChildRows(ChildRelation.RelationName)
                    ' The flag is set on the child table only while its rows are copied. A
                    ' Finally resets it, even when a child copy throws.
                    DirectCast(ChildRelation.ChildTable, MXTable).m_CopyingFlag = True
                    Try
                        For Each ChildRow As DataRow In ChildRows
                            'recurse down to the alternate login records and
                            'set the appropriate index field values
                            DirectCast(ChildRelation.ChildTable, MXTable).CopyRecord(ChildRow, NewIndexValues)
                        Next
                    Finally
                        DirectCast(ChildRelation.ChildTable, MXTable).m_CopyingFlag = False
                    End Try


                End If


            Next
            Return NewRow
        Catch vConstraintException As ConstraintException

            m_Logger.Error(vConstraintException)
            Throw


        Catch ex As Exception

            Throw


        End Try

    End Function

End Class
