Imports MXSerialiser
Imports System.ComponentModel
Imports MXDatabaseObjects
Imports System.Data.SqlClient
Imports System.Transactions
Imports log4net

Partial Public Class MXTable
    Inherits DataTable
    Implements INotifyPropertyChanged

#Region "Properties"

    ''' <summary>
    ''' Copies a media row under a media id not yet in this table, sets its usage and suffixes its
    ''' description with the same counter, and returns the id used.
    ''' </summary>
    Private Function CopyMediaRecordForInvalidMediaUsage(ByVal SourceMediaRow As DataRow, ByVal TargetMediaUsage As GalrorenCol.MediaUsageEnum) As String
#If DEBUG Then
        ' These checks exist only in DEBUG builds; release builds go straight on with a null row.
        If SourceMediaRow Is Nothing Then
            Throw New ArgumentNullException("SourceMediaRow")
        End If
        If Not DataSet.Tables.Contains(STR_MEDIA_SHORTNAME) Then
            Throw New Exception("CopyMediaRecordForInvalidMediaUsage Media table must be included in the Dataset collection")
        End If
#End If

        Dim DestinationRow As DataRow
        Dim MediaUsageColumnName As String
        Dim MediaDescriptionColumnName As String
        Dim SearchString As String
        Dim NewMediaId As String
        Dim MediaIdColumnName As String = GetColumnLongName("MEID")
        ' The counter is incremented before its first use, so the first suffix tried is 3.
        Dim DescriptionDuplicateCount As Integer = 2
        Dim FinalMediaId As String = ""

        MediaUsageColumnName = GetColumnLongName("MEU1")
        MediaDescriptionColumnName = GetColumnLongName("DESC")

        NewMediaId = SourceMediaRow(MediaIdColumnName)
        ' DataTable.Select expressions escape a single quote by doubling it.
        SearchString = String.Format("[{0}] = '{1}'", MediaIdColumnName, NewMediaId.Replace("'", "''"))

        'Check for duplicates
        Do While Me.Select(SearchString).Count > 0
            ' For example, if "LOGO" and "LOGO3" exist but "LOGO4" does not, the id becomes
            ' "LOGO4" and the description gains "4".
            DescriptionDuplicateCount += 1
            FinalMediaId = String.Format("{0}{1}", NewMediaId, DescriptionDuplicateCount)
            SearchString = String.Format("[{0}] = '{1}'", MediaIdColumnName, FinalMediaId.Replace("'", "''"))
        Loop

        ' The MEID value in the dictionary is taken for the copy in place of the source id; if the
        ' loop never ran, that value is the empty FinalMediaId.
        DestinationRow = CopyRecord(SourceMediaRow, New Dictionary(Of String, String) From {{"MEID", FinalMediaId}})

        DestinationRow.BeginEdit()

        ' Usage is written as its integer value, and the description suffix keeps descriptions
        ' apart, since media is picked by description.
        DestinationRow(MediaUsageColumnName) = CInt(TargetMediaUsage)

        'Media description must be unique since that is the prompted way to select it 
        DestinationRow(MediaDescriptionColumnName) = CStr(DestinationRow(MediaDescriptionColumnName)) & CStr(DescriptionDuplicateCount)

        DestinationRow.EndEdit()

        Return FinalMediaId

    End Function
    ''' <summary>
    ''' These lookups match on the short name, return the first match and return Nothing when no
    ''' column has it.
    ''' </summary>
    Public Function GetColumn(ByVal ShortName As String) As MXColumn
        Return (From Column As MXColumn In Columns
            Where Column.ShortName = ShortName Select Column).FirstOrDefault
    End Function
    Public Function GetColumnLongName(ByVal ShortName As String) As String
        Return (From Column As MXColumn In Columns
            Where Column.ShortName = ShortName Select Column.ColumnName).FirstOrDefault
    End Function
    Public Function GetColumnLongNameTranslated(ByVal ShortName As String) As String
        Return (From Column As MXColumn In Columns
        Where Column.ShortName = ShortName Select Column.ColumnNameTranslated).FirstOrDefault
    End Function
    ''' <summary>
    ''' Create a table structure based on this table that is mid based when this table is not
    ''' </summary>
    ''' <remarks></remarks>
    Public Function RoutedClone() As DataTable
        ' Builds a new table from this table's definition in the capability file, ensures it has a
        ' MID column and adds MID to its key; returns Nothing if no definition matches ShortName.
        Dim XNS_CAPABILITY_FILE As XNamespace = ""
        Dim ELE_TABLE = XNS_CAPABILITY_FILE.GetName("table")
        Dim ATT_TABLE_SHORTNAME = XNS_CAPABILITY_FILE.GetName("short_name")
        Dim CapabilityFile = CType(DataSet, MXDatabase).CapabilityFile
        ' A table element without a short_name attribute makes .Value throw a
        ' NullReferenceException.
        Dim TableDefinitionXML = (From TableDefinition In CapabilityFile.Descendants(ELE_TABLE)
           Where TableDefinition.Attribute(ATT_TABLE_SHORTNAME).Value = ShortName).FirstOrDefault
        If Not TableDefinitionXML Is Nothing Then
            m_Logger.Debug(
                String.Concat("Creating routed clone of ", ShortName)
                )
            Dim ClonedTable As New MXTable(TableDefinitionXML)

            Dim MIDColumn = (From Column As MXColumn In ClonedTable.Columns
                    Where Column.ShortName = GalrorenCol.XEL_MID.@short_name
                    Select Column).FirstOrDefault

            If MIDColumn Is Nothing Then
                m_Logger.Debug("Adding MID Column")
                'ALWAYS add a MID column
                MIDColumn = MXColumn.Create(GalrorenCol.XEL_MID, False, False, ShortName, "")
                ClonedTable.Columns.Add(MIDColumn)
                ' The position comes from this table's Index.Count, so MID sits straight after the
                ' source's index columns.
                MIDColumn.SetOrdinal(Index.Count)
            End If

            'We now need to update the table index if this table has an index. eg the SYS/MESS tables do not
            If Index.Count Then
                With ClonedTable
                    ' The key is rebuilt only when this table has index columns; a nonzero count
                    ' reads as True.
                    If .Index.Contains(MIDColumn.ColumnName) = False Then
                        m_Logger.Debug("MID is not part of the index so rebuilding the index to include MID")
                        ' Old constraints are dropped so that only the new "Index" constraint
                        ' remains.
                        .Constraints.Clear()
                        .Index.Add(MIDColumn.ColumnName)
                        .IndexShortNames.Add(MIDColumn.ShortName)
                        ' Add an index to the datatable
                        Dim Cnt As Integer = 0
                        Dim PrimaryKeyColumns(0 To .Index.Count - 1) As DataColumn
                        For Each PrimaryColumnName As String In .Index
                            PrimaryKeyColumns(Cnt) = .Columns(PrimaryColumnName)
                            Cnt += 1
                        Next
                        'Add a constraint
                        If PrimaryKeyColumns.GetUpperBound(0) >= 0 Then
                            ' True makes this unique constraint the table's primary key.
                            .Constraints.Add(New UniqueConstraint("Index", PrimaryKeyColumns, True))
                        Else
                            ' There are no index columns specified for this datatable. Should
                            ' the type be multiple or single
                            Select Case .ShortName
                                Case STR_MACH_SHORTNAME, STR_SCALE_SETTINGS_SHORTNAME
                                    ' Multiple
                                    .SingleRecord = False
                                Case Else
                                    .SingleRecord = True
                            End Select
                        End If
                    End If
                End With
            End If
            ClonedTable.IsClone = True
            ClonedTable.ClonedFrom = Me
            Return ClonedTable
        End If
        Return Nothing
    End Function

#End Region

#Region "Methods"

    ''' <summary>
    ''' The error on the column being changed is dropped; errors on every other column are put back.
    ''' </summary>
    Private Shared Sub SetRowErrors(ByVal e As System.Data.DataColumnChangeEventArgs, ByVal col As MXColumn)
        'This is a bit strange and needs explanation.
        ' It appears that when you call e.Row.SetColumnError(), the framework
        ' raises the Column Changed event for all columns for the record which
        ' means there is the possibility that they could so a SetColumnError which
        ' would result in further Column Changed events endlessly.
        'To get round this, before calling the SetColumnError method we first save
        ' the current value, call ClearErrors, then set the errors again, but not
        ' for the current column.
        Dim ErrorList As New Dictionary(Of String, String)
        ' Messages are copied before ClearErrors, which would otherwise lose them.
        For Each col2 As DataColumn In e.Row.GetColumnsInError
            ErrorList.Add(col2.ColumnName, e.Row.GetColumnError(col2.ColumnName))
        Next
        e.Row.ClearErrors()
        For Each Kvp As KeyValuePair(Of String, String) In ErrorList
            If Kvp.Key <> col.ColumnName Then
                e.Row.SetColumnError(Kvp.Key, Kvp.Value)
            End If
        Next
        If Not e.Row.HasErrors Then
            'Just a sanity check, the framework is off doing other column changes behind our back which
            ' should be handled in the Column_Changed method. This is to help prevent any attempts to
            ' set this return value to false by any methods called above
            e.Row.ClearErrors()
        End If
    End Sub

    Private Sub LoadExtensions()

        Dim doc As XDocument

        ' Get the media type xml file
        Try
            ' Only a missing file is caught and logged, leaving the map empty; an element without
            ' a value attribute or a repeated extension throws.
            doc = XDocument.Load(IO.Path.Combine(Globals.ApplicationLocation, "Resources", "MediaFileExtensions.xml"))

            For Each item In doc.<file_extensions>.<extension>
                m_Extensions.Add(item.@value.ToLower, item.@type)
            Next

        Catch FNFEx As System.IO.FileNotFoundException
            m_Logger.Error(FNFEx)
        End Try
    End Sub

    Friend Sub AugmentTableFields()
        ' Add the Data field extensions that are normally added by Connect.
        Dim XNS_CAPABILITY_FILE As XNamespace = ""
        Dim ATT_COLUMN = XNS_CAPABILITY_FILE.GetName("column")
        Dim ATT_ORDER = XNS_CAPABILITY_FILE.GetName("order")
        ' Only "_TS" is checked, so the two columns are always added as a pair.
        If Not Columns.Contains("_TS") Then
            Columns.Add(MXColumn.Create(GalrorenCol.XEL_TS_FIELD, False, True, ShortName, "MX Specific"))
            Columns.Add(MXColumn.Create(GalrorenCol.XEL_CF_FIELD, False, True, ShortName, "MX Specific"))
        End If

        Select Case ShortName
            ' MIDS and NETID are added only for MACH; the KDID columns and defaults apply to MACH
            ' and MACHDEFAULTS.
            Case STR_MACH_SHORTNAME, STR_MACH_DEFAULTS_SHORTNAME
                ' Add the MIDS field
                If ShortName = STR_MACH_SHORTNAME Then
                    Dim KDIDS = (From Column As MXColumn In Columns
                         Where Column.ShortName = GalrorenCol.XEL_MIDS.@short_name
                         Select Column).FirstOrDefault
                    If KDIDS Is Nothing Then
                        KDIDS = MXColumn.Create(GalrorenCol.XEL_MIDS, False, True, ShortName, "")
                        Columns.Add(KDIDS)
                    End If
                    If Not Columns.Contains("_NETID") Then
                        Columns.Add(MXColumn.Create(GalrorenCol.XEL_NETID_FIELD, False, True, ShortName, "MX Specific"))
                    End If

                End If
                Dim KDIDD = (From Column As MXColumn In Columns
                    Where Column.ShortName = GalrorenCol.XEL_KDIDD.@short_name
                    Select Column).FirstOrDefault
                If KDIDD Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_KDIDD, False, False, ShortName, ""))
                End If
                Dim KDIDU = (From Column As MXColumn In Columns
                    Where Column.ShortName = GalrorenCol.XEL_KDIDU.@short_name
                    Select Column).FirstOrDefault
                If KDIDU Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_KDIDU, False, False, ShortName, ""))
                End If
                Dim KDIDTK = (From Column As MXColumn In Columns
                    Where Column.ShortName = GalrorenCol.XEL_KDIDTK.@short_name
                    Select Column).FirstOrDefault
                If KDIDTK Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_KDIDTK, False, False, ShortName, ""))
                End If
                If ShortName = STR_MACH_SHORTNAME Then
                    Dim MIDColumn = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_MID.@short_name
                        Select Column).FirstOrDefault
                    If MIDColumn Is Nothing Then
                        Columns.Add(MXColumn.Create(GalrorenCol.XEL_SN, False, True, ShortName, ""))
                    End If

                    ' MACH and SS tables end up with no index and no constraints, matching the
                    ' multiple-record case in RoutedClone.
                    ClearTableIndex()
                End If

                ' Names are matched against ColumnName, and a column that is absent is skipped.
                SetDefaultValue("KDIDP", 0)
                SetDefaultValue("KDIDF", 0)
                SetDefaultValue("KDIDD", 0)
                SetDefaultValue("KDIDPAY", 0)
                SetDefaultValue("KDIDO", 0)
                SetDefaultValue("KDIDP2", 0)

                'Default is -1 in MX2
                SetDefaultValue("KIDP", 0)
                SetDefaultValue("KIDF", 0)
                SetDefaultValue("KIDD", 0)
                SetDefaultValue("KIDPAY", 0)
                SetDefaultValue("KIDO", 0)
                SetDefaultValue("KIDP2", 0)

            Case STR_NETWORKPARAMETERS_SHORTNAME
                ' Add the Data field extensions for the SYS capability table
                If Not Columns.Contains("_NETID") Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_NETID_FIELD, False, True, ShortName, "MX Specific"))
                End If

            Case STR_SCALE_SETTINGS_SHORTNAME
                ' Add the Data field extensions for the SYS capability table
                If Not Columns.Contains("_NETID") Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_NETID_FIELD, False, True, ShortName, "MX Specific"))
                End If
                Dim SN = (From Column As MXColumn In Columns
                 Where Column.ShortName = GalrorenCol.XEL_SN.@short_name
                 Select Column).FirstOrDefault
                If SN Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_SN, False, True, ShortName, ""))
                End If

                ClearTableIndex()

            Case STR_MEDIA_SHORTNAME
                ' Add the Type column that is added by Connect and is editable
                ' This is a dropdown with the values JPG, AVI etc which is based 
                ' on an underlying dialect that needs to be included
                If Not Columns.Contains("Type") Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_MEDIATYPE_INTERNAL_FIELD, Editable, False, ShortName, "MX Specific"))

                    ' A project that already has a Type column keeps these names Nothing, and
                    ' SetMediaTypesForPre28Projects then does nothing.
                    m_MFELongName = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.STR_MFE_SHORTNAME
                        Select Column.ColumnName).FirstOrDefault

                    m_MSFNAMELongName = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.STR_MSFNAME_SHORTNAME
                        Select Column.ColumnName).FirstOrDefault
                End If
            Case STR_KEYBOARD_SHORTNAME
                ' For MX1 DKYB Capability table does not contain the KID field which is the primary key and the object ref field
                Dim KID = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_KID.@short_name
                        Select Column).FirstOrDefault
                If KID Is Nothing Then
                    ' KID becomes a key column here, and GetRecordID reads Index and
                    ' IndexShortNames by the same position.
                    KID = MXColumn.Create(GalrorenCol.XEL_KID, False, True, ShortName, "")
                    Columns.Add(KID)
                    'Force it to be the primary key too as this is not a field in MX1
                    Index.Add(KID.ColumnName)
                    IndexShortNames.Add(KID.ShortName)
                End If

                Dim DESC = (From Column As MXColumn In Columns
                       Where Column.ShortName = GalrorenCol.XEL_DESC.@short_name
                       Select Column).FirstOrDefault
                If DESC Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_DESC, False, True, ShortName, ""))
                End If

                Dim KTY = (From Column As MXColumn In Columns
                       Where Column.ShortName = GalrorenCol.XEL_KTY.@short_name
                       Select Column).FirstOrDefault
                If KTY Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_KTY, False, True, ShortName, ""))
                End If

            Case STR_LABEL_FORMAT_SHORTNAME
                ' In MX1 the format is label, In MX1 there is no label so in that case add a desc field
                Dim Desc = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_DESC.@short_name
                        Select Column).FirstOrDefault
                If Desc Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_DESC, False, True, ShortName, ""))
                End If

            Case STR_ADVERT_SHORTNAME
                ' Some projects contain the ADV capability file but no Description 
                ' field. Add it in if not there
                Dim Desc = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_DESC.@short_name
                        Select Column).FirstOrDefault
                If Desc Is Nothing Then
                    Desc = MXColumn.Create(GalrorenCol.XEL_DESC, False, False, ShortName, "")
                    Columns.Add(Desc)
                End If

            Case STR_PLU_SHORTNAME
                ' Some projects contain the PLU capability file but no DBT
                ' field. Add it in if not there
                Dim DBT = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_DBT.@short_name
                        Select Column).FirstOrDefault
                If DBT Is Nothing Then
                    DBT = MXColumn.Create(GalrorenCol.XEL_DBT, False, False, ShortName, "")
                    Columns.Add(DBT)
                End If

            Case STR_LOCALPRINTER_SHORTNAME, STR_BEST_SELLER_SHORTNAME
                ' Update the table index to include NETID and MID AFTER existing columns
                Dim maxIndexOrder As Integer = Index.Count

                ' This looks up the literal short name "MID", not a GalrorenCol constant.
                Dim MIDColumn = GetColumn("MID")

                If MIDColumn Is Nothing Then
                    MIDColumn = MXColumn.Create(GalrorenCol.XEL_MID, False, True, ShortName, "MX Specific")
                    Columns.Add(MIDColumn)
                    ' New key columns go after existing ones; with two index columns, MID gets
                    ' order 3 and NETID order 4.
                    maxIndexOrder += 1
                    m_TableIndexXML.Add(
                        New XElement(ATT_COLUMN,
                                     New XAttribute(ATT_ORDER, maxIndexOrder),
                                     MIDColumn.ColumnName)
                        )
                End If

                Dim NETIDColumn = GetColumn("_NETID")
                If NETIDColumn Is Nothing Then
                    NETIDColumn = MXColumn.Create(GalrorenCol.XEL_NETID_FIELD, False, True, ShortName, "MX Specific")
                    Columns.Add(NETIDColumn)
                    maxIndexOrder += 1
                    m_TableIndexXML.Add(
                        New XElement(ATT_COLUMN,
                                     New XAttribute(ATT_ORDER, maxIndexOrder),
                                     NETIDColumn.ColumnName)
                        )
                End If

                ' Runs after both index entries are appended.
                BuildIndex()

            Case STR_OFFERS_SHORTNAME
                Dim BANDID = (From Column As MXColumn In Columns
                        Where Column.ShortName = GalrorenCol.XEL_BANDID.@short_name
                        Select Column).FirstOrDefault
                If BANDID Is Nothing Then
                    Columns.Add(MXColumn.Create(GalrorenCol.XEL_BANDID, False, True, ShortName, ""))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Sets a column default by column name, ignoring tables without that column.
    ''' </summary>
    Private Sub SetDefaultValue(ByVal ColumnName As String, ByVal DefaultValue As Integer)
        Dim Column = (From Col As MXColumn In Me.Columns Where Col.ColumnName = ColumnName).FirstOrDefault
        If Column IsNot Nothing Then
            Column.DefaultValue = DefaultValue
        End If
    End Sub

    ''' <summary>
    ''' Clears the index lists and all constraints, including any primary key.
    ''' </summary>
    Private Sub ClearTableIndex()
        Index.Clear()
        IndexShortNames.Clear()
        Constraints.Clear()
    End Sub

    ''' <summary>
    ''' Only a MEDIA table whose file-extension column was found in AugmentTableFields is processed.
    ''' </summary>
    Public Sub SetMediaTypesForPre28Projects()
        'Before 2.8 projects have a media table with no type column.  If the project type is MFE then then we can determine the type from the extension
        If ShortName <> STR_MEDIA_SHORTNAME Then
            Return
        End If
        If m_MFELongName Is Nothing Then
            Return
        End If
        Try
            ' An exception escaping a row stops the loop, leaving later rows unchanged.
            For Each MediaRow As DataRow In Rows
                SetRowMediaType(MediaRow)
            Next
        Catch exNullRefEx As Exception
            m_Logger.Error(exNullRefEx)
        End Try

    End Sub
    ''' <summary>
    ''' Returns one entry per index column in index order, as "SHORT=value" or just the value; a
    ''' Nothing record gives an empty list.
    ''' </summary>
    Public Function GetRecordID(ByVal Record As DataRow, ByVal IncludeShortNames As Boolean) As List(Of String)

        Dim Result As List(Of String) = New List(Of String)

        If Not Record Is Nothing Then
            For cnt As Integer = 0 To Index.Count - 1
                Dim LongName As String = Index(cnt)
                Dim ShortName As String = IndexShortNames(cnt)
                Dim str As String

                ' KDIDD is a calculated value that needs to be formatted differently depending on whether it
                ' is used to filter a get, update or insert. 
                If IncludeShortNames Then
                    str = "{0}={1}"
                Else
                    str = "{1}"
                End If
                ' Does the source record supplied to this method have its original or current key values
                ' supplied. If it has been deleted then we need to return the original

                If Record.RowState <> DataRowState.Deleted Then
                    Result.Add(String.Format(str, ShortName, Record.Item(LongName)))
                Else
                    ' The current version of a deleted row cannot be read, so its original key
                    ' values are used.
                    Result.Add(String.Format(str, ShortName, Record.Item(LongName, Data.DataRowVersion.Original)))
                End If

            Next
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Joins the key values with commas, e.g. "5,12" for two index columns.
    ''' </summary>
    Public Function GetRecordID(ByVal Record As DataRow) As String

        Dim Key As List(Of String) = GetRecordID(Record, False)

        If Not Key Is Nothing Then
            Return String.Join(",", Key.ToArray)
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Returns the lowest value in the key column's range that no row uses.
    ''' </summary>
    Public Function GetNextID() As Long

        ' A table with no primary key throws here as well.
        If PrimaryKey.Count <> 1 Then
            Throw New NotImplementedException("Cannot return next id from a table that contains more than a single primary key")
        End If

        ' Database key must be numeric
        Dim PKey As MXColumn = PrimaryKey(0)

        ' We can only determine the next available key value if the keycol is stored in a numeric field type
        ' First obtain the defined range for the key field
        Dim RangeMin As Long = Convert.ToInt64(PKey.FirstRange(0))
        Dim RangeMax As Long = Convert.ToInt64(PKey.FirstRange(1))
        ' Get all the current key values for this database and sort them increasing from top
        Dim KeyList = (From ThisRow As DataRow In Rows
                   Order By ThisRow(PKey.ColumnName) Select ThisRow(PKey.ColumnName)).ToList

        'Find the first gap looking from the bottom of the range to the top
        Dim ID As Long
        ' If the range is full the loop ends at RangeMax + 1; for range 1 to 3 with keys 1 and 2
        ' the result is 3.
        For ID = RangeMin To RangeMax
            If Not KeyList.Contains(ID) Then
                Exit For
            End If
        Next
        If ID > RangeMax Then
            Throw New ConstraintException("Cannot find next available id")
        End If
        Return ID
    End Function

    ''' <summary>
    ''' Returns the first non-empty text of DBT, DYT or GPTA1, markup removed and cut to 40
    ''' characters.
    ''' </summary>
    Public Function GetProductText(ByVal Row As DataRow) As String
        Try
            Dim ProdText As String = GetColumnLongName("DBT")
            Dim ProdText2 As String = GetColumnLongName("DYT")
            Dim ProdText3 As String = GetColumnLongName("GPTA1")
            ' In Visual Basic a Nothing string equals "", so a field missing from this table is
            ' skipped.
            If ProdText <> "" AndAlso Row(ProdText).ToString() <> "" Then
                Return TrimString(EditorManager.RemoveXMLABML(Row(ProdText), EditorManager.LineFeedReplacementEnum.CRLF))
            ElseIf ProdText2 <> "" AndAlso Row(ProdText2).ToString() <> "" Then
                Return TrimString(EditorManager.RemoveXMLABML(Row(ProdText2), EditorManager.LineFeedReplacementEnum.CRLF))
            ElseIf ProdText3 <> "" AndAlso Row(ProdText3).ToString() <> "" Then
                Return TrimString(EditorManager.RemoveXMLABML(Row(ProdText3), EditorManager.LineFeedReplacementEnum.CRLF))
            Else
                Return ""
            End If
        Catch ex As Exception
            ' Any failure gives an empty preview.
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Strings longer than 40 characters are cut and marked, so 50 characters become 40 plus "...",
    ''' 43 in all.
    ''' </summary>
    Private Shared Function TrimString(ByVal StringToTrim As String) As String
        Try
            ' A Nothing string also compares equal to "" and is returned as is.
            If StringToTrim = "" Then
                Return StringToTrim
            End If
            If StringToTrim.Length > 40 Then
                Return StringToTrim.Substring(0, 40) & "..."
            Else
                Return StringToTrim
            End If
        Catch ex As Exception
            Return StringToTrim
        End Try
    End Function

    ''' <summary>
    ''' Sets Type from the row's file extension; an empty extension leaves Type alone and an
    ''' unlisted one gives "Unknown".
    ''' </summary>
    Public Sub SetRowMediaType(ByRef Row As DataRow)
        ' The previous flag is restored rather than reset to False, so callers already loading
        ' keep their state.
        Dim StartLoad = Globals.IsLoading
        Try
            Dim Type As String = ""
            If m_MFELongName IsNot Nothing Then
                ' Lower-cased to match the lower-cased keys from LoadExtensions.
                Dim ext As String = Row(m_MFELongName).ToString.ToLower
                If m_Extensions.ContainsKey(ext) Then
                    Type = m_Extensions(ext)
                ElseIf Not ext = "" Then
                    Type = "Unknown"
                End If
            End If
            If Not Type = "" Then
                'If there is a MFE Extension then set this record to have the media type
                Globals.IsLoading = True
                Columns("Type").ReadOnly = False
                Row.Item("Type") = Type
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            Globals.IsLoading = StartLoad
            ' Type is read-only after every call; a table without a Type column throws here,
            ' outside the catch.
            Columns("Type").ReadOnly = True
        End Try

    End Sub

#End Region

End Class
