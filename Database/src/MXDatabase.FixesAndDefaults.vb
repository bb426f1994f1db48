' Repairs and seeds the data held in this DataSet. FixValuesBeforeLoad and ProcessFieldNameChange
' rewrite single raw values and column names as they are read. FixDataAfterLoad then runs a fixed
' chain of table repairs: media, product icon usage, the function table, bands and best sellers.
' FixDesignTables and DeleteOrphanRecords drop rows whose design file or parent row is missing.
' Default rows come from an XML file that GetDefaultDataFilename picks by scale type, version and
' country. The marker file m_BarcodeConvertedFile links the default seeding to the barcode
' conversion: AddDefaultRecords writes it, and convertBarcodes runs only while it is absent.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml.Linq
Imports System.ComponentModel
Imports GalleNix

Partial Public Class MXDatabase
    Inherits DataSet

#Region "Constants"
    ''' <summary>
    ''' ProcessFieldNameChange maps a column read under the old long name to the new one, so older
    ''' data lands in the current column.
    ''' </summary>
    Private Const MWM_NEW_LONG_NAME As String = "Cash Drawer Open Retry"
    Private Const MWM_OLD_LONG_NAME As String = "Machine Weighing Mode"
#End Region

#Region "Members"

#End Region

#Region "Service Functions"

    ''' <summary>
    ''' Converts the barcode format column of the BCODE table once, through NativeMethods.UpConvert,
    ''' and reports this to the caller through BarcodeFormatsChanged. Any other table is ignored.
    ''' </summary>
    Private Sub convertBarcodes(ByVal currentTable As MXTable, ByRef BarcodeFormatsChanged As Boolean)

        If currentTable.ShortName = "BCODE" Then

            ' An existing marker file means the conversion is already done, so nothing runs.
            If Not File.Exists(m_BarcodeConvertedFile) Then

                Try

                    ' Takes the first column whose name starts with "Format A". If there is none
                    ' the result is Nothing, which VB treats as equal to "", so the row loop is
                    ' skipped.
                    Dim sFormat As String = currentTable.Columns.Cast(Of MXColumn).Where(Function(c) c.ColumnName.StartsWith("Format A")).Select(Function(c) c.ColumnName).FirstOrDefault
                    If sFormat <> "" Then
                        For Each row As DataRow In currentTable.Rows
                            ' Empty format strings are left as they are and are not logged.
                            Dim original As String = row.Item(sFormat)
                            If original <> "" Then
                                Dim ErrMsg As String = ""
                                Dim converted1 As String = NativeMethods.UpConvert(original, ErrMsg)
                                m_Logger.Debug("ID   = " & row("Barcode Format ID"))
                                m_Logger.Debug("Original   = " & original)
                                m_Logger.Debug("Converted1 = " & converted1)
                                ' The "!AL" to "!AR" rewrite runs only on a converted value that
                                ' is not Nothing.
                                If converted1 IsNot Nothing Then converted1 = converted1.Replace("!AL", "!AR")
                                ' When UpConvert returns Nothing the cell becomes an empty string.
                                ' ErrMsg is not read after the call.
                                row.Item(sFormat) = IIf(Not converted1 Is Nothing, converted1, "")
                            End If

                        Next
                    End If

                    ' Set even when no column matched or no row changed, as long as nothing threw.
                    ' After an exception the flag stays unchanged, and rows converted before the
                    ' failure keep their new values.
                    BarcodeFormatsChanged = True

                Catch ex As Exception
                    m_Logger.Error(ex)

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps one raw string for a given table and column to the value actually loaded. Any table and
    ''' column pair not listed below, and any value that matches no rule, passes through unchanged.
    ''' </summary>
    Private Shared Function FixValuesBeforeLoad(ByVal InputValue As String, ByVal ColumnShortName As String, ByVal TableShortName As String) As String

        Dim Result As String = InputValue
        Select Case TableShortName
            Case "MEDIA"
                If ColumnShortName = "MEU1" Then
                    ' Numeric media usage values are kept. A non-numeric value is parsed as a
                    ' MediaUsageEnum member name and stored as its integer text. A name that does
                    ' not parse is logged and replaced by the integer value of TrainingMedia.
                    If IsNumeric(InputValue) = False Then
                        Dim iMU As Integer
                        Try
                            iMU = CType([Enum].Parse(GetType(GalrorenCol.MediaUsageEnum), InputValue), GalrorenCol.MediaUsageEnum)
                            Result = iMU.ToString
                        Catch ex As Exception
                            m_Logger.ErrorFormat("Error when loading media usage wiith value of {0}. It will be defaulted to training media", InputValue)
                            m_Logger.Error(ex)
                            Result = CInt(GalrorenCol.MediaUsageEnum.TrainingMedia).ToString
                        End Try

                    End If
                End If
            Case "EFT"
                ' Any EFT TYPE value other than "0" is forced to "0".
                If ColumnShortName = "TYPE" _
                    And Not InputValue = "0" Then
                    Result = "0"
                End If
            Case "PLU"
                Select Case ColumnShortName
                    ' Only a PRT value of exactly "1" changes, becoming "11".
                    Case "PRT"
                        If InputValue = "1" Then
                            Result = "11"
                        End If
                    ' In the three DPC columns a value of "4" becomes "0". Every other value is
                    ' kept.
                    Case "DPC1", "DPC2", "DPC3"
                        If InputValue = "4" Then
                            Result = "0"
                        End If
                End Select
            Case "ADV"
                ' Strips every single quote from an ADV LID value, for example "ab'c" becomes
                ' "abc".
                If ColumnShortName = "LID" _
                    AndAlso InputValue.Contains("'") Then
                    Result = InputValue.Replace("'", "")
                End If
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Any name other than the old long name is returned unchanged.
    ''' </summary>
    Private Shared Function ProcessFieldNameChange(ByVal column_name As String) As String
        Select Case column_name
            Case MWM_OLD_LONG_NAME
                Return MWM_NEW_LONG_NAME
        End Select
        Return column_name
    End Function

    ''' <summary>
    ''' Changes to the database after we've loaded the data from disk
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FixDataAfterLoad()

        Dim MediaTable As MXTable

        ' The media steps are skipped when there is no media table. The later fixes each look up
        ' and check their own table.
        MediaTable = GetMediaTable()
        If MediaTable IsNot Nothing Then
            MediaTable.SetMediaTypesForPre28Projects()
            ProcessMediaBLOBToMSFNAME(MediaTable)
        End If

        ' These repairs run in sequence, each on its own table, after the media steps.
        FixPLUMediaLinksWhereTableHasMEU()
        FixFunctionTable()
        FixBandTable()
        FixBestSellerTable()

    End Sub

    ''' <summary>
    ''' If we find a valid BLOB column and a vap file name, copy the data from the blob
    ''' into the msf name column 
    ''' </summary>
    ''' <param name="Table"></param>
    ''' <remarks></remarks>
    Private Shared Sub ProcessMediaBLOBToMSFNAME(ByVal Table As MXTable)

        ' Runs only when the table has an MSFNAME long name. The BLOB column is addressed as
        ' "Blob", the proper-case form that StrConv produces.
        If Table.MSFNAMELongName IsNot Nothing Then
            For Each row As DataRow In Table.Rows
                Dim sBLOB As String = row.Item(StrConv("BLOB", vbProperCase))
                Dim sMSFNAME As String = row.Item(Table.MSFNAMELongName)

                ' Moves the value only when MSFNAME is empty. An existing MSFNAME is kept, and its
                ' BLOB is left as it is.
                If sBLOB <> "" And sMSFNAME = "" Then
                    row.Item(Table.MSFNAMELongName) = sBLOB
                    row.Item(StrConv("BLOB", vbProperCase)) = ""
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the usage column of the product icons table from its media link. The
    ''' button-picture link ID maps to ButtonPicture and any other link maps to LabelLogo. Nothing
    ''' runs when the table or its MEU column is absent.
    ''' </summary>
    Private Sub FixPLUMediaLinksWhereTableHasMEU()
        Dim MediaIconsTable As MXTable = GetProductIconsTable()
        If MediaIconsTable IsNot Nothing Then
            Dim UsageColumnName As String = MediaIconsTable.GetColumnLongName("MEU")
            If UsageColumnName IsNot Nothing Then
                Dim MediaLink As String = MediaIconsTable.GetColumnLongName("MLID")
                For Each row As DataRow In MediaIconsTable.Rows
                    Dim iUsage As Integer
                    If CInt(row.Item(MediaLink)) = GalrorenCol.INT_BUTTON_PICTURE_ITEM_LINK_ID Then
                        iUsage = GalrorenCol.MediaUsageEnum.ButtonPicture
                    Else
                        iUsage = GalrorenCol.MediaUsageEnum.LabelLogo
                    End If
                    ' Only rows whose stored usage differs from the derived one are edited, so
                    ' rows that already match stay unchanged.
                    If CInt(row.Item(UsageColumnName)) <> iUsage Then
                        'Just in a strange  situation, data from 3.5 mach should not have a MEU, since MEU1 wasn't available till sm 2.7.
                        'If table has MEU and value of MEU is not set correctly,setting it to default value of (1 or 0) based on MLID value
                        row.BeginEdit()
                        row.Item(UsageColumnName) = iUsage
                        row.EndEdit()
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub FixFunctionTable()


        ' The function table repair applies only to the XM and XT series. Every other scale type
        ' skips it.
        Select Case ScaleType
            Case STR_XM_SERIES, STR_XT_SERIES

                Dim FunctionTable As MXTable = GetFunctionTable()

                If Not FunctionTable Is Nothing Then

                    Dim FuncIDNameLongName As String = FunctionTable.GetColumnLongName("FNID")
                    Dim FuncCTNameLongName As String = FunctionTable.GetColumnLongName("FCT")
                    FixFunction102(FunctionTable, FuncIDNameLongName, FuncCTNameLongName)

                End If

        End Select


    End Sub

    ''' <summary>
    ''' Ensures that a row with function type INT_FUNCTION_102 exists. It runs only when the FCT
    ''' column exists and carries at least one flag. When such a row is already present, nothing is
    ''' added.
    ''' </summary>
    Private Shared Sub FixFunction102(ByVal Table As MXTable, ByVal FNIDName As String, ByVal FCTName As String)
        Dim Col As MXColumn
        Col = CType(Table.Columns(FCTName), MXColumn)
        If Not Col Is Nothing AndAlso (From c As MXFlag In Col.Flags).Count > 0 Then
            'Now check for the existence of a function 102
            Const FuncType As Integer = GalrorenCol.INT_FUNCTION_102
            ' With Option Strict Off, each FCT value is compared against the integer constant by
            ' its text.
            Dim FuncTypeRows As List(Of DataRow) = (From r As DataRow In Table.Rows
                        Where r.Item(FCTName).ToString = FuncType).ToList
            If FuncTypeRows.Count = 0 Then
                Dim NewFuncTypeRecord As New Dictionary(Of String, Object)
                Dim MaxFNID As Integer
                ' The new FNID is the constant itself when no row uses it yet. Otherwise it is the
                ' largest FNID plus one. For example, if the constant is already taken and the
                ' highest FNID is 250, the new row gets 251.
                If (From r As DataRow In Table.Rows
                        Where r.Item(FNIDName).ToString = FuncType).Count = 0 Then
                    MaxFNID = FuncType
                Else
                    MaxFNID = (From r As DataRow In Table.Rows
                        Order By r.Item(FNIDName)
                        Select r.Item(FNIDName)).Last
                    'Now we've got the largest function number, create an FNID bigger than that
                    MaxFNID = MaxFNID + 1
                End If
                ' The record is keyed by column short names. It is marked with the changed flag
                ' and the current time, enabled, and given a fixed description.
                With NewFuncTypeRecord
                    .Add("FNID", MaxFNID)
                    .Add("FCT", FuncType)
                    .Add("DESC", "Self Service Manager Access")
                    .Add("ENA", 1)
                    .Add("RHME", 0)
                    .Add("_CF", GalrorenCol.INT_CF_CHANGED)
                    .Add("_TS", Date.Now)
                End With
                m_Logger.Debug("Function Type 102 did not exist, we've just added it with FNID " & MaxFNID)
                Table.AddRecord(NewFuncTypeRecord, Nothing, False, False)

            End If
        End If
    End Sub
    ''' <summary>
    ''' When no band row has BANDID "0", loads the BAND defaults from the defaults file. It then
    ''' asks the product table to create its missing PLU-in-band rows, which runs after the defaults
    ''' are added.
    ''' </summary>
    Private Sub FixBandTable()

        Dim Table As MXTable

        Table = GetBandTable()

        If Not Table Is Nothing Then

            Dim BANDIDName As String = Table.GetColumnLongName("BANDID")

            Dim BandRows = (From r As DataRow In Table.Rows Where r.Item(BANDIDName).ToString = "0").Count

            If BandRows = 0 Then

                AddDefaultRecordsForTable("BAND", True)
                Dim PLUTable As MXTable
                PLUTable = GetProductTable()
                PLUTable.CreateMissingPLUInBandRows()
            End If
        End If

    End Sub ' Fix Band Table

    ''' <summary>
    ''' Replaces an empty best seller MID with "0". MID is read-only, so it is unlocked only for the
    ''' write and locked again straight after.
    ''' </summary>
    Private Sub FixBestSellerTable()


        Dim Table As MXTable

        Table = GetBestSellersTable()

        If Not Table Is Nothing Then

            For Each row As DataRow In Table.Rows
                If CStr(row.Item(Table.GetColumnLongName("MID"))) = "" Then
                    Table.GetColumn("MID").ReadOnly = False
                    row.Item(Table.GetColumnLongName("MID")) = "0"
                    Table.GetColumn("MID").ReadOnly = True
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Removes keyboard designs (by KID and CLOB) and label designs (by PFID and CLOBFILE) whose
    ''' design file is missing. Each table is skipped when absent.
    ''' </summary>
    Public Sub FixDesignTables()

        Dim KeyboardDesignTable As MXTable
        Dim LabelDesignTable As MXTable

        KeyboardDesignTable = GetKeyboardDesignTable()

        LabelDesignTable = GetLabelDesignTable()

        If KeyboardDesignTable IsNot Nothing Then

            Dim IDName As String = KeyboardDesignTable.GetColumnLongName("KID")
            Dim CLOBName As String = KeyboardDesignTable.GetColumnLongName("CLOB")

            DeleteInvalidDesignRecords(KeyboardDesignTable, IDName, CLOBName)
            ' Commits any changes pending in the sub-keyboards table once the keyboard cleanup is
            ' done.
            If Me.GetSubKeyboardsTable IsNot Nothing Then
                Me.GetSubKeyboardsTable.AcceptChanges()
            End If


        End If

        If LabelDesignTable IsNot Nothing Then

            Dim IDName As String = LabelDesignTable.GetColumnLongName("PFID")
            Dim CLOBName As String = LabelDesignTable.GetColumnLongName("CLOBFILE")

            DeleteInvalidDesignRecords(LabelDesignTable, IDName, CLOBName)

        End If

    End Sub

    ''' <summary>
    ''' Collects the IDs of invalid rows first and deletes them afterwards, so the Rows collection
    ''' is not changed while it is being enumerated. Nothing happens when the table has no CLOB
    ''' column name.
    ''' </summary>
    Private Sub DeleteInvalidDesignRecords(ByVal DesignTable As MXTable, ByVal IDName As String, ByVal CLOBName As String)

        If CLOBName IsNot Nothing Then

            Dim ListOfIDsForInvalidRecords As New List(Of Integer)
            For Each row As DataRow In DesignTable.Rows
                Dim ID As Integer = row.Item(IDName)
                Dim CLOB As String = row.Item(CLOBName)

                ' A record that names a file is invalid when that file is missing under the
                ' table's DesignLocation.
                If Not String.IsNullOrEmpty(CLOB) Then
                    Dim FileLocation As String = Path.Combine(DesignTable.DesignLocation, CLOB)
                    If Not File.Exists(FileLocation) Then
                        ListOfIDsForInvalidRecords.Add(ID)
                    End If
                Else
                    ' A record with no file name is kept only when all three hold: the scale is XS
                    ' series, VersionNumber is at least 9010000, and the ID is at least 100. For
                    ' example, an XS record with version 9010000 and ID 150 is kept, while ID 50
                    ' is deleted.
                    If (((Me.ScaleType <> MXDatabase.STR_XS_SERIES)) OrElse (Me.VersionNumber < 9010000)) OrElse (ID < 100) Then

                        ListOfIDsForInvalidRecords.Add(ID)

                    End If


                End If
            Next

            For Each ID As Integer In ListOfIDsForInvalidRecords
                m_Logger.DebugFormat("Deleting record with ID {0} in {1} as the CLOB does not exist", ID, DesignTable.ShortName)
                DesignTable.DeleteDesign(ID)
            Next
            ' Commits the deletions so the removed rows leave the table.
            DesignTable.AcceptChanges()

        End If

    End Sub

    ''' <summary>
    ''' Deletes orphans from database relationships  
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteOrphanRecords()

        ' For each relation in the DataSet, deletes child rows that have no parent row through
        ' that relation.
        For Each Relationship As DataRelation In Me.Relations

            Dim RelationName As String = Relationship.RelationName
            ' The query is deferred, so Count and each indexed access run it again against the
            ' current rows.
            Dim orphannedRows = From c As DataRow In Relationship.ChildTable.Rows
                                Where c.GetParentRows(RelationName).Length = 0

            If orphannedRows.Count > 0 Then

                Dim DeleteCount As Integer = orphannedRows.Count

                ' Each pass deletes and commits the first orphan, which removes it from Rows, so
                ' re-running the query makes index 0 the next orphan. The loop runs once per
                ' orphan counted at the start.
                For i As Integer = 0 To DeleteCount - 1
                    orphannedRows(0).Delete()
                    orphannedRows(0).AcceptChanges()
                Next i

            End If

        Next

    End Sub

    ''' <summary>
    ''' Seeds defaults in two stages. For non-global defaults, each table except MACH, SYS and SS
    ''' first gets its own AddDefaultRecord. Then every table element in the defaults file adds its
    ''' records, skipping MACH and SYS. Failures are gathered and reported together. Finally the
    ''' barcode marker file is written.
    ''' </summary>
    Private Sub AddDefaultRecords(ByVal GlobalDefaults As Boolean)
        Const Full_Defaults As String = "urn.dormeto.dbdefaults"
        Const SHORT_NAME As String = "short_name"
        Const COLUMN_NAME As String = "column_name"
        Dim DefaultDataFilename As String
        Dim DefaultDatabaseDocument As XDocument
        ' The defaults namespace
        Dim defaults = XNamespace.Get(Full_Defaults)

        ' Full element 
        Dim defaultsName As XName = defaults.GetName("defaults")
        Dim tableName As XName = defaults.GetName("table")
        Dim tableShortName As XName = XNamespace.Get("").GetName(SHORT_NAME)
        Dim recordName As XName = defaults.GetName("record")
        Dim fieldName As XName = defaults.GetName("field")
        Dim fieldColumnName As XName = XNamespace.Get("").GetName(COLUMN_NAME)

        ' The defaults file is resolved before either stage, so the per-table defaults and the
        ' file records use the same scale type and version.
        DefaultDataFilename = GetDefaultDataFilename(GlobalDefaults)

        If Not GlobalDefaults Then

            For Each Table As MXTable In Tables
                Select Case Table.ShortName
                    Case "MACH"
                    Case "SYS"
                    Case "SS"
                    Case Else
                        Table.AddDefaultRecord()
                End Select
            Next

        End If

        ' When the file is missing, no records come from XML, but the marker file is still
        ' written.
        If File.Exists(DefaultDataFilename) Then

            m_Logger.Debug("Loading defaults from " & DefaultDataFilename)

            DefaultDatabaseDocument = XDocument.Load(DefaultDataFilename)

            Dim Exceptions As New List(Of Exception)

            Try
                For Each tableDef In DefaultDatabaseDocument.Elements(defaultsName).Elements(tableName)
                    ' short_name is read as an attribute with no namespace, while the elements are
                    ' in the defaults namespace.
                    Dim ShortName As String = tableDef.@short_name
                    Dim Table As MXTable
                    Table = (From c As MXTable In Tables _
                            Where c.ShortName = ShortName).FirstOrDefault
                    If Not IsNothing(Table) Then
                        Select Case Table.ShortName
                            Case "MACH"
                                Continue For
                            Case "SYS"
                                Continue For
                            Case Else


                                For Each recordDef In tableDef.Elements(recordName)
                                    ' We have found a record definition. Create a dictionary
                                    ' to store the column name,value pairs and pass this to the 
                                    ' table 
                                    Dim DefaultRecord As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

                                    ' A record that repeats a column_name makes Dictionary.Add
                                    ' throw outside the inner Try. The outer Catch then records
                                    ' it, and processing of the remaining tables stops.
                                    For Each fieldDef In recordDef.Elements(fieldName)

                                        ' We have found the column name,value pair.Add this to the 
                                        ' dictionary
                                        DefaultRecord.Add(fieldDef.@column_name, fieldDef.Value)

                                    Next fieldDef

                                    ' Make the call to add the default record. If for some reason this fails
                                    ' we want to continue with the other records. 
                                    Try

                                        ' Pass the dictionary containing the new record values
                                        Table.AddRecord(DefaultRecord, Nothing, False, False)

                                    Catch ex2 As Exception
                                        ' A failed record is collected here, and the loop carries
                                        ' on with the next record.
                                        Exceptions.Add(ex2)
                                    End Try

                                Next recordDef
                        End Select
                    End If

                Next tableDef

            Catch ex As Exception
                Exceptions.Add(ex)
            End Try

            ' Reports all gathered errors as one. If rollupAndThrowExceptions raises, the marker
            ' write below is not reached.
            Common.rollupAndThrowExceptions("These errors occurred while adding default records", Exceptions)
        End If

        Try
            ' Writes an empty marker file, after which convertBarcodes no longer converts the
            ' BCODE table.
            File.WriteAllText(m_BarcodeConvertedFile, "")
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Adds the file's default records for one table only, reading the same XML layout as
    ''' AddDefaultRecords. Unlike that method, it skips the AddDefaultRecord stage and does not
    ''' write the marker file. MACH and SYS are still ignored.
    ''' </summary>
    Public Sub AddDefaultRecordsForTable(ByVal TableShortName As String, Optional ByVal GlobalDefaults As Boolean = False)
        Const Full_Defaults As String = "urn.dormeto.dbdefaults"
        Const SHORT_NAME As String = "short_name"
        Const COLUMN_NAME As String = "column_name"
        Dim DefaultDataFilename As String
        Dim DefaultDatabaseDocument As XDocument
        ' The defaults namespace
        Dim defaults = XNamespace.Get(Full_Defaults)

        ' Full element 
        Dim defaultsName As XName = defaults.GetName("defaults")
        Dim tableName As XName = defaults.GetName("table")
        Dim tableShortNameAttr As XName = XNamespace.Get("").GetName(SHORT_NAME)
        Dim recordName As XName = defaults.GetName("record")
        Dim fieldName As XName = defaults.GetName("field")
        Dim fieldColumnName As XName = XNamespace.Get("").GetName(COLUMN_NAME)

        DefaultDataFilename = GetDefaultDataFilename(GlobalDefaults)

        If File.Exists(DefaultDataFilename) Then

            m_Logger.Debug("Loading defaults from " & DefaultDataFilename)

            DefaultDatabaseDocument = XDocument.Load(DefaultDataFilename)

            Dim Exceptions As New List(Of Exception)

            Try
                ' Only the first table element whose short_name matches is used. Nothing is added
                ' unless the table exists in both the file and this DataSet.
                Dim tableDef = (From tbl In DefaultDatabaseDocument.Elements(defaultsName).Elements(tableName) Where tbl.@short_name = TableShortName).FirstOrDefault

                If tableDef IsNot Nothing Then

                    Dim table As MXTable = GetTableByShortName(TableShortName)

                    If Not IsNothing(table) Then
                        m_Logger.Debug("Loading defaults for table " & table.ShortName)

                        Select Case table.ShortName
                            Case "MACH"
                            Case "SYS"
                            Case Else


                                For Each recordDef In tableDef.Elements(recordName)
                                    ' We have found a record definition. Create a dictionary
                                    ' to store the column name,value pairs and pass this to the 
                                    ' table 
                                    Dim DefaultRecord As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

                                    For Each fieldDef In recordDef.Elements(fieldName)

                                        ' We have found the column name,value pair.Add this to the 
                                        ' dictionary
                                        DefaultRecord.Add(fieldDef.@column_name, fieldDef.Value)

                                    Next fieldDef

                                    ' Make the call to add the default record. If for some reason this fails
                                    ' we want to continue with the other records. 
                                    Try

                                        ' Pass the dictionary containing the new record values
                                        table.AddRecord(DefaultRecord, Nothing, False, False)

                                    Catch ex2 As Exception
                                        Exceptions.Add(ex2)
                                    End Try

                                Next recordDef
                        End Select
                    End If

                End If

            Catch ex As Exception
                Exceptions.Add(ex)
            End Try

            Common.rollupAndThrowExceptions("These errors occurred while adding default records", Exceptions)
        End If

    End Sub

    ''' <summary>
    ''' Builds the path of the defaults XML file. For non-global defaults the name includes the
    ''' scale type and a version bucket. Global defaults use a fixed name. The country folder is
    ''' used when that file exists, otherwise the Default folder.
    ''' </summary>
    Public Function GetDefaultDataFilename(ByVal GlobalDefaults As Boolean) As String
        Dim TempVersion As String = ""
        Dim VersionSuffix As String
        Dim MainPath As String
        Dim iVersion As Integer
        Dim DefaultFile As String
        Dim CountrySpecificFile As String
        Dim Country As String

        If Not GlobalDefaults Then

            ' %COUNTRY% is a placeholder, replaced later by either the project country or Default.
            MainPath = String.Format("{0}\Resources\Default Data\%COUNTRY%\Database\DatabaseDefaults_{1}", Globals.ApplicationLocation, ScaleType)
            If m_Version <> "No_Version_String" Then
                iVersion = m_Version.Replace(".", "")
            Else
                iVersion = 0
            End If

            'version is major.minor.0.0 the assembly version is major.minor.build.revision
            Select Case ScaleType.ToUpperInvariant
                Case STR_XM_SERIES, STR_XT_SERIES
                    ' Anything up to 2700 goes in the first set of defaults and handles any changes up to 2700
                    If iVersion <= 2700 Then
                        TempVersion = "1.0.0.0"
                    ElseIf iVersion < 3000 Then
                        TempVersion = "2.7.0.0"
                    ElseIf iVersion < 3100 Then
                        TempVersion = "3.0.0.0"
                    ElseIf iVersion < 3200 Then
                        TempVersion = "3.1.0.0"
                    ElseIf iVersion < 3300 Then
                        TempVersion = "3.2.0.0"
                    ElseIf iVersion < 3400 Then
                        TempVersion = "3.3.0.0"
                    ElseIf iVersion < 3500 Then
                        TempVersion = "3.4.0.0"
                    ElseIf iVersion < 3600 Then
                        TempVersion = "3.5.0.0"
                    ElseIf iVersion < 4000 Then
                        TempVersion = "3.6.0.0"
                    ElseIf iVersion < 4100 Then
                        TempVersion = "4.0.0.0"
                    ElseIf iVersion < 5000 Then
                        TempVersion = "4.1.0.0"
                    ElseIf iVersion < 5100 Then
                        TempVersion = "5.0.0.0"
                    ElseIf iVersion < 5200 Then
                        TempVersion = "5.1.0.0"
                    ElseIf iVersion < 5300 Then
                        TempVersion = "5.2.0.0"
                    Else
                        TempVersion = "5.3.0.0"
                    End If
                Case STR_GEN_SERIES
                    ' With an empty version the file name ends in "_.xml".
                    TempVersion = ""
                Case STR_XS_SERIES, STR_XSM_SERIES
                    If iVersion <= 8000 Then
                        TempVersion = "8.0.0.0"
                    ElseIf iVersion <= 8200 Then
                        TempVersion = "8.2.0.0"
                    Else
                        TempVersion = "8.2.0.0"
                    End If
                Case STR_M_SERIES
                    If iVersion <= 4200 Then
                        TempVersion = "4.1.0.0"
                    ElseIf iVersion <= 7900 Then
                        TempVersion = STR_XSM_M_SERIES_VERSION
                    Else
                        TempVersion = STR_XSM_M_SERIES_VERSION
                    End If

                Case Else
                    TempVersion = ""


            End Select
        Else
            ' Use a function/table global defaults file that does not have a version number
            MainPath = String.Format("{0}\Resources\Default Data\%COUNTRY%\Database\DatabaseDefaults_Global", Globals.ApplicationLocation)
        End If


        VersionSuffix = String.Format("{0}_{1}.xml", MainPath, TempVersion)
        ' Non-global names put an underscore before the version, for example
        ' DatabaseDefaults_<scale>_3.1.0.0.xml. The global name joins the empty version with no
        ' separator, giving DatabaseDefaults_Global.xml.
        If Not GlobalDefaults Then
            VersionSuffix = String.Format("{0}_{1}.xml", MainPath, TempVersion)
        Else
            VersionSuffix = String.Format("{0}{1}.xml", MainPath, TempVersion)
        End If

        ' The Default path is returned without checking that it exists. Callers check File.Exists
        ' themselves.
        DefaultFile = VersionSuffix.Replace("%COUNTRY%", "Default")
        Country = MXSettings.Project_Country
        ' An empty country always gives the Default path. Any other country gives its own file
        ' only when that file exists on disk.
        Select Case Country
            Case ""
                Return DefaultFile
            Case Else
                CountrySpecificFile = VersionSuffix.Replace("%COUNTRY%", Country)
                If File.Exists(CountrySpecificFile) Then
                    Return CountrySpecificFile
                Else
                    Return DefaultFile
                End If

        End Select

    End Function ' Get Default Data Filename 


#End Region


End Class
