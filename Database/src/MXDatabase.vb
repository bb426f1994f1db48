Option Strict On
Option Explicit On

Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Linq
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization
Imports log4net
Imports GalleNix.ILogExtensions
Imports Localisation

<Serializable>
Partial Public Class MXDatabase
    Inherits DataSet

#Region "Member variables"

    Public Const STR_M_SERIES As String = "M SERIES"
    Public Const STR_IM_SERIES As String = "IM SERIES"
    Public Const STR_XM_SERIES As String = "XM SERIES"
    Public Const STR_XT_SERIES As String = "XT SERIES"
    Public Const STR_XTRA_SERIES As String = "XTRA SERIES"
    Public Const STR_XS_SERIES As String = "XS SERIES"
    Public Const STR_XSM_SERIES As String = "XSM SERIES"
    Public Const STR_GEN_SERIES As String = "GEN SERIES"
    Public Const STR_NO_FAMILY As String = "NO_FAMILY"
    Public Const STR_DEFAULT_SERIES As String = "DEFAULT SERIES"

    Public Const STR_XSM_M_SERIES_VERSION As String = "7.9.0.0"

    Private Const STR_CAPABILITY_DIRECTORY As String = "\Capabilities\"

    Private Shared ReadOnly m_Logger As ILog = log4net.LogManager.GetLogger(GetType(MXDatabase))

    Private ReadOnly m_MenuStructureFile As String = Path.Combine(ApplicationLocation, "Resources", "Security Editor Layouts", "Menus", "ManagerMenuStructure_XM SERIES.xml")

    Private m_ScaleType As String
    Private m_Version As String
    Private ReadOnly m_Temp As Boolean
    Private ReadOnly m_BarcodeConvertedFile As String
    Private ReadOnly m_SaveLock As Object = New Object
    Private ReadOnly m_FunctionParameterDefinitions As List(Of ScaleFunction) = LoadFunctionParameterDefinitions()
    Private m_ColPLU As String = ""
    Private m_ColDept As String = ""
    Private m_ColMeid As MXColumn = Nothing
    Private m_ColIconID As MXColumn = Nothing
    Private m_ColMeu As String = ""
    Private m_ColMeuMedia As String = ""
    Private m_ColBLOB As String = ""
    Private m_LastMediaFileName As String = ""
    Private m_CapabilityFile As XDocument
    Private m_IsDatabaseChanged As Boolean
    Private PLUInBandTableCache As MXTable

    Public Event DatabaseChanged As DatabaseChangedEventHandler
    Public Event DatabaseSaved As DatabaseSavedEventHandler
    Public Event DatabaseFileChanged As DatabaseFileChangedEventHandler
    Public Event DesignDeleted As DesignDeletedEventHandler
    Public Event DatabaseSaveError As DatabaseSaveErrorEventHandler

#End Region

#Region "Constructors"


    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Loads a empty database with no records into memory
    ''' </summary>
    ''' <param name="Filename">The filename to associate with this database</param>
    ''' <param name="temp">Is this a temporary database created for a import</param>
    ''' <param name="CapabilityFile">File that will contain the capability of the scale for which the database is for</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Filename As String, ByVal temp As Boolean, ByVal CapabilityFile As String, ByVal LoadDefaultData As Boolean)
        MyBase.New()

        ' Must be set before ReadCapabilityFile, which loads the file named by this property.
        Me.CapabilityFileName = CapabilityFile 'save time to write to file so may not be the same as what was read at the beginning
        Me.Filename = Filename
        ' Filename must contain "\Data\Database"; otherwise IndexOf returns -1 and Substring
        ' throws.
        Me.ProjectFolder = Filename.Substring(0, Filename.Replace("/"c, "\"c).IndexOf("\Data\Database"))
        Me.m_Temp = temp

        Me.m_BarcodeConvertedFile = Path.Combine(Path.GetDirectoryName(Me.Filename), "ExpressionsConverted")

        ' Constraints stay off while tables, relations and default records are added, so partly
        ' built data is not rejected.
        Me.EnforceConstraints = False
        Me.ReadCapabilityFile()
        If Filename = "" Then Exit Sub

        GenerateDeweyList()
        ' AddDefaultRecords(True) runs for every new database whatever LoadDefaultData is; the
        ' False call runs only on request.
        If LoadDefaultData Then AddDefaultRecords(False)
        AddDefaultRecords(True)

    End Sub

    ''' <summary>
    ''' Loads the database into memory from the database file supplied
    ''' </summary>
    ''' <param name="Filename">The file name and path of the database file</param>
    ''' <param name="temp">Is the database temporary or not</param>
    Public Sub New(ByVal Filename As String, ByVal temp As Boolean, projectLocation As String)
        MyBase.New()

        Common.CurrentDatabase = Me
        Me.Filename = Filename
        Me.ProjectFolder = Filename.Substring(0, Filename.Replace("/"c, "\"c).IndexOf("\Data\Database"))
        Me.m_Temp = temp

        Me.m_BarcodeConvertedFile = Path.Combine(Path.GetDirectoryName(Me.Filename), "ExpressionsConverted")

        'Open the database into memory
        Me.ReadDatabaseFile(projectLocation)

        GenerateDeweyList()
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

#End Region

#Region "Saving and closing"

    ''' <summary>
    ''' This routine is called when the database is closing.
    ''' It destroys the object resources.
    ''' </summary>
    ''' <param name="SaveIt">True if database is to be saved, if false then database not saved</param>
    Public Function Close(ByVal SaveIt As Boolean) As Boolean
        ' Nothing is written unless the data changed, and Save(False) leaves media usage flags as
        ' they are.
        If SaveIt And m_IsDatabaseChanged Then
            Try
                Me.Save(False)
            Catch ex As Exception
                m_Logger.Error("Exception while closing database", ex)
                ' On a failed save the database is neither destroyed nor disposed, so it stays
                ' open with its unsaved changes.
                Return False
            End Try
        End If
        SQLCEDatabaseFunctions.Destroy()
        Me.doDispose()
        Return True
    End Function

    Private Sub doDispose()

        EnforceConstraints = False
        ' Constraints and relations are removed first because a table that still takes part in a
        ' relation cannot be removed from the collection.
        Relations.Clear()
        For Each Table As MXTable In Tables
            Table.Dispose()
        Next Table

        Tables.Clear()

        Dispose()

    End Sub

    ''' <summary>
    ''' Saves the database into the file as listed in the filename constant
    ''' </summary>
    ''' <param name="FixMediaUsageFlags">Should the usage flags be fixed</param>
    Public Sub Save(ByVal FixMediaUsageFlags As Boolean)
        m_Logger.Debug("Attempting to get a save lock")
        ' Waits at most one second, so a save already running on another thread makes this call
        ' throw instead of blocking.
        If Monitor.TryEnter(m_SaveLock, 1000) Then
            m_Logger.Debug("Got the lock and now generating the XML in memory")

            Try
                MarkMixAndMatchConstraintErrors()
                If Me.HasErrors Then
                    m_Logger.Debug("Database has errors and cannot be saved. Firing DatabaseSaveError event")

                    ' Keeps the database marked as changed so a later Close(True) still attempts
                    ' the save.
                    m_IsDatabaseChanged = True
                    RaiseEvent DatabaseSaveError(Me, New EventArgs)
                    ' Handlers of DatabaseSaveError get one chance to correct the rows; the save
                    ' throws only if errors are still present afterwards.
                    If Me.HasErrors Then Throw New DatabaseFailedToSaveException(Translate.GetScreenText("The database contains errors. Please resolve these before continuing"))
                End If

                'Scan the database for usage data
                If FixMediaUsageFlags Then ScanAndFixMediaUsage()

                'Save the database
                'Write the data to XML
                Dim fi As New FileInfo(Me.Filename)
                Dim AbsolutePath As String = fi.FullName
                Dim strFolderPath As String = fi.DirectoryName

                Dim OldFile = Path.Combine(strFolderPath, Path.GetFileNameWithoutExtension(AbsolutePath) & ".bak")
                Dim NewFile = Path.Combine(strFolderPath, Path.GetFileNameWithoutExtension(AbsolutePath) & ".tmp")
                ' The temporary file is opened with FileMode.CreateNew, which fails if the file
                ' already exists, so any file left by an earlier save is removed first.
                If File.Exists(NewFile) Then File.Delete(NewFile)
                ' File.Move fails when the destination exists, so a stale backup is removed before
                ' the current file is moved onto that name.
                If File.Exists(OldFile) Then File.Delete(OldFile)

                Try
                    ' Tables without a short name are neither saved nor checked for errors.
                    Dim ftables = (From UnfilteredTable As MXTable In Me.Tables.Cast(Of MXTable)() Where UnfilteredTable.ShortName <> "")
                    Dim settings As New XmlWriterSettings
                    settings.Indent = True
                    Using ws = New FileStream(NewFile, FileMode.CreateNew)
                        Using xmlWriter = Xml.XmlWriter.Create(ws, settings)
                            With xmlWriter
                                m_Logger.Debug("Streaming database to " & Me.Filename)
                                .WriteStartDocument()
                                .WriteStartElement("database")
                                .WriteAttributeString("capability", Me.CapabilityFileName)

                                'Step through all the scale tables in the database
                                For Each Table In ftables

                                    'Add the table definition to the XML
                                    .WriteStartElement("table")
                                    .WriteAttributeString("name", Table.TableName)

                                    ' The table element is still written when no rows qualify, so
                                    ' empty tables keep their entry in the file.
                                    Dim RowsToSave = (From Rw As DataRow In Table.Rows.Cast(Of DataRow)() Where ShouldRecordBeSavedToDatabase(Rw)).ToList
                                    For Each DataRecord As DataRow In RowsToSave

                                        'Create a XML node for the record
                                        .WriteStartElement("record")

                                        'Step through the columns and add them all to the record
                                        Dim Tablecolumns = (From ClmUnFilter As MXColumn In Table.Columns.Cast(Of MXColumn)() Select ClmUnFilter)
                                        For Each Fld As MXColumn In Tablecolumns
                                            .WriteStartElement("field")
                                            .WriteAttributeString("column_name", Fld.ColumnName)
                                            ' Boolean.ToString gives "True" or "False", so it is
                                            ' lower-cased to the "true"/"false" form used in the
                                            ' file.
                                            .WriteAttributeString("exclusion", Fld.ReadOnly.ToString.ToLowerInvariant)
                                            .WriteValue(Fld.setValueToXmlFile(DataRecord(Fld)))
                                            .WriteEndElement()
                                        Next Fld

                                        'Close off the record
                                        .WriteEndElement()
                                    Next DataRecord

                                    .WriteEndElement()

                                Next Table

                                'Close off the tag for tables.
                                .WriteEndElement()

                                '** end of tables and data **
                                .WriteEndDocument()
                                .Close()
                            End With
                        End Using
                        ' The XML writer has already been closed and has written its buffer into
                        ' the stream; Flush(True) then asks the operating system to write the file
                        ' to disk before it is renamed.
                        ws.Flush(True)
                        ws.Close()
                    End Using

                    'Do our file handling
                    If File.Exists(AbsolutePath) Then File.Move(AbsolutePath, OldFile)
                    File.Move(NewFile, fi.FullName)
                    File.Delete(OldFile)
                    m_IsDatabaseChanged = False
                    m_Logger.Debug("Raising event database saved")
                    RaiseEvent DatabaseSaved()

                Catch ex As Exception
                    'Error trapping
                    If Not File.Exists(AbsolutePath) Then
                        If File.Exists(OldFile) Then
                            m_Logger.Info("Restoring backup file due to exception")
                            File.Move(OldFile, AbsolutePath)
                        End If
                    End If
                    If File.Exists(NewFile) Then File.Delete(NewFile)
                    If File.Exists(OldFile) Then File.Delete(OldFile)
                    Throw
                End Try

            Finally
                Monitor.Exit(m_SaveLock)
                m_Logger.Debug("SaveLock Released")

            End Try
        Else
            m_Logger.Debug("Could not get a lock, seems another process is already saving the database")
            Throw New ApplicationException("Could not get a lock, seems another process is already saving the database")
        End If
    End Sub

#End Region

#Region "Error collation"

    ''' <summary>
    ''' This collates all the errors in each of the tables in the database and returns them as a binding list
    ''' </summary>
    Public Function GetDatabaseErrors() As BindingList(Of DatabaseError)
        Dim DBErrors As New BindingList(Of DatabaseError)
        For Each currentTable As MXTable In Tables
            If currentTable.ShortName <> "" Then
                If currentTable.HasErrors Then
                    m_Logger.Debug("Errors in: " & currentTable.TableName)
                    Dim ErrorRows = currentTable.GetErrors
                    ' The first column marked as single or multi description supplies the record
                    ' text shown with each error.
                    Dim DescrColumnName = (From ClmBkUnfilter As MXColumn In currentTable.Columns.Cast(Of MXColumn)() Where ClmBkUnfilter.DescriptionColumn = TableDescriptionColumns.SingleColumn Or ClmBkUnfilter.DescriptionColumn = TableDescriptionColumns.MultiColumn Select ClmBkUnfilter.ColumnName).FirstOrDefault
                    For Each DBRow As DataRow In ErrorRows
                        Dim Clms = DBRow.GetColumnsInError
                        Dim RecordID = currentTable.GetRecordID(DBRow, False)
                        Dim ErrorRecordDescription As String
                        If Not String.IsNullOrEmpty(DescrColumnName) Then
                            ErrorRecordDescription = CStr(DBRow(DescrColumnName))
                        Else
                            ErrorRecordDescription = Translate.GetScreenText("Unknown description")
                        End If

                        For Each ErrorColumn As MXColumn In Clms
                            m_Logger.DebugFormat("   {0} - {1}", ErrorColumn.ColumnName, DBRow.GetColumnError(ErrorColumn))
                            Dim DBError As New DatabaseError(RecordID, ErrorRecordDescription, currentTable.TableNameTranslated,
                                                             ErrorColumn.ColumnName, DBRow.GetColumnError(ErrorColumn), DBRow, DBRow(ErrorColumn), ErrorColumn.DefaultValue)
                            ' Must run before the error is added, because the check counts errors
                            ' already in the list: the first error for a table and column can be
                            ' correctable, later ones for the same column are not.
                            MXDatabase.SetDatabaseErrorCorrectableState(DBError, DBErrors)
                            DBErrors.Add(DBError)
                        Next ErrorColumn
                    Next DBRow
                End If
            End If
        Next currentTable
        Return DBErrors
    End Function

    Private Shared Sub SetDatabaseErrorCorrectableState(ByRef DBError As DatabaseError, ByRef DatabaseErrors As BindingList(Of DatabaseError))
        Dim currentTable As MXTable = CType(DBError.SourceRow.Table, MXTable)
        Dim target As New Dictionary(Of String, String)
        'build a key for duplicate check

        If currentTable.Index.Count <= 0 OrElse Not currentTable.Index.Contains(DBError.ColumnInError) Then
            Exit Sub
        End If
        ' The key is the row's index values with the corrected value in place of the one in error;
        ' for an index of DID with DID in error and a corrected value of "0", the lookup is for a
        ' row whose DID is "0".
        For Each column As String In currentTable.Index
            If column = DBError.ColumnInError Then
                target.Add(column, CStr(DBError.CorrectedValue))
            Else
                target.Add(column, CStr(DBError.SourceRow(column)))
            End If
        Next

        Dim DuplicateRow As DataRow = currentTable.FindRow(target)
        Dim ErrorTableName As String = DBError.TableNameTranslated
        Dim ErrorColumnName As String = DBError.ColumnInError

        'validate
        If (From err As DatabaseError In DatabaseErrors Where err.TableNameTranslated = ErrorTableName AndAlso err.ColumnInError = ErrorColumnName).Count <= 0 AndAlso IsNothing(DuplicateRow) Then
            Exit Sub
        End If
        DBError.Correctable = False

        Dim sb As New StringBuilder

        ' Lists each child table that has rows under this record, so the user is told which
        ' related rows the correction will delete or reset.
        For Each rel As DataRelation In currentTable.ChildRelations
            Dim relCount = DBError.SourceRow.GetChildRows(rel).Count
            If relCount <= 0 Then Continue For
            sb.AppendLine(String.Format(Translate.GetScreenText("The related {0} rows will also be deleted or reset to its default value"), Translate.GetScreenText(CType(rel.ChildTable, MXTable).TableNameTranslated)))
        Next

        DBError.CorrectionError = sb.ToString
    End Sub


#End Region

    Private Sub ScanAndFixMediaUsage()
        Dim MediaTable As MXTable
        Dim KeyboardTable As MXTable
        Dim LabelTable As MXTable
        Dim KeyboardMediaIDs As List(Of String)
        Dim LabelMediaIDs As List(Of String)

        ' Scale types are compared upper-cased against the series constants; the IM, XS, XSM and M
        ' series need no scan.
        Select Case m_ScaleType.ToUpperInvariant
            Case STR_IM_SERIES, STR_XSM_SERIES, STR_XS_SERIES
                'All data for xsm is now in plubandimage. Nothing else needed at the moment for setting of flags
            Case STR_M_SERIES
                'Nothing for us to do for this series   
            Case Else
                m_Logger.Debug("Doing the scan to set the MEU for media records")

                'Lets allow for the table not being present
                MediaTable = GetMediaTable()
                ' A capability without a media table skips the scan entirely.
                If MediaTable IsNot Nothing Then
                    LoadDataFromSQLDatabase()

                    LabelTable = GetLabelDesignTable()
                    If LabelTable IsNot Nothing Then
                        LabelMediaIDs = LabelTable.GetMediaIDsAssignedToData(Nothing)
                    Else
                        LabelMediaIDs = Nothing
                    End If

                    KeyboardTable = GetKeyboardDesignTable()
                    If KeyboardTable IsNot Nothing Then
                        KeyboardMediaIDs = KeyboardTable.GetMediaIDsAssignedToData(Nothing)
                    Else
                        KeyboardMediaIDs = Nothing
                    End If

                    MediaTable.SetMediaUsageForUsedMedia(LabelMediaIDs, KeyboardMediaIDs)
                    SaveDataToSQLDatabase()
                End If

        End Select

    End Sub


#Region "Read in "

    ''' <summary>
    ''' This sets the XML file with the capabilities of the scale under which this database is working
    ''' </summary>
    Private Sub ReadCapabilityFile()
        If Not File.Exists(Me.CapabilityFileName) Then Throw New CapabilityNotFoundException("Capability Not Found", CapabilityFileName)

        m_CapabilityFile = XDocument.Load(CapabilityFileName)
        ' The capability file must carry a scale_type attribute; without it m_ScaleType is Nothing
        ' and the Replace below throws.
        m_ScaleType = m_CapabilityFile.<capability>.@scale_type
        m_Version = m_CapabilityFile.<capability>.@version

        ' fudge due to GEN Series scales having different font for the EDL.
        Dim strScaleType As String = m_ScaleType.Replace(" ", "") ' Remove spaces
        Dim strFontFiles As String() = Directory.GetFiles(EditorManager.TextEditorLocation, strScaleType & "*.psd")
        Dim intCodePage As Integer = Encoding.Default.CodePage

        If strFontFiles.Length = 1 Then
            EditorManager.FontFile = Path.GetFileNameWithoutExtension(strFontFiles(0))
        ElseIf strFontFiles.Length > 1 Then
            ' When several candidates exist, the one for the current ANSI code page is chosen,
            ' compared case-insensitively; with code page 1252 that is "GENSERIES1252.psd".
            Dim strFontFile As String = String.Format("{0}\{1}{2}.psd", EditorManager.TextEditorLocation, strScaleType, intCodePage)

            For Each strFile As String In strFontFiles
                If (String.Compare(strFile, strFontFile, True) = 0) Then
                    EditorManager.FontFile = Path.GetFileNameWithoutExtension(strFile)
                    Exit For
                End If
            Next
        End If

        ' fudge due to get AllFont font working.
        If EditorManager.FontFile = "" Then
            EditorManager.FontFile = Path.GetFileNameWithoutExtension("AllFont" & intCodePage)
        End If

        m_Logger.Debug("Text Editor font file set to " & EditorManager.FontFile)

        'Read the tables and add them to the database
        For Each xTable In m_CapabilityFile.<capability>.<table>
            AddTableToDatabase(New MXTable(xTable))
        Next

        'Add in the extra tables that we run with here
        'Department Default table
        'Group Default table
        '2 sets of defaults as per Deptsrecord.vb and grpsrecord.vb
        AugmentDatabase()

        'Set up all the relationships for the database    
        SetupRelationships()

    End Sub

    ''' <summary>
    ''' Adds the table to the database in a ordered manner
    ''' </summary>
    ''' <param name="Table">The table to add</param>
    Private Sub AddTableToDatabase(ByVal Table As MXTable)
        Dim p_newTable As MXTable

        'Make sure the table is not empty.
        If Table.Columns.Count <= 0 Then
            Exit Sub
        End If

        p_newTable = Table
        AddHandler p_newTable.TableChanged, AddressOf TableChanged
        AddHandler p_newTable.DesignDeleted, AddressOf DesignRecordDeleted
        Tables.Add(p_newTable)

    End Sub

#End Region

#Region "Database Augmenting"

    Private Sub AugmentDatabase()
        'Any tables that have to bee added must be before "Add in additional tables.."
        m_Logger.Trace("Adding Department Defaults table")
        ' The capability file must define a table with short name PLU; both defaults tables take
        ' their type and fields from it.
        CreateProductDefaultsTable("Department Level Product Defaults", "DID_DEFAULTS", "DID")

        m_Logger.Trace("Adding Group Defaults table")
        CreateProductDefaultsTable("Group Level Product Defaults", "LGID_DEFAULTS", "LGID")

        m_Logger.Debug("Adding Sub Keyboards table")
        CreateSubKeyboardsTable()

        'Add in the merged tables as needed.
        'Defaults is required for all models
        CopyTable(GetMachineTable, "Defaults")
        CopyTable(GetNetworkParametersTable, "Defaults")
        CopyTable(GetScaleSettingsTable, "Defaults")

        ' Added only when the capability file does not define one; BAND and PLUBAND are always
        ' added.
        If GetOperatorRoleTable() Is Nothing Then
            m_Logger.Trace("Adding Operator Role table")
            AddTableToDatabase(New MXTable(MXTable.XEL_ORL))
        End If

        'Add the BAND table
        m_Logger.Trace("Adding BAND table")
        AddTableToDatabase(New MXTable(MXTable.XEL_BAND))

        'Add the PLUBAND table
        m_Logger.Trace("Adding PLUBAND table")
        AddTableToDatabase(New MXTable(MXTable.XEL_PLUBAND))

    End Sub

#End Region

    Public Shared Sub ReassignCapabiltyFilename(DatabaseFilename As String, CapabilityFilename As String)
        ' Load the database file.
        Dim DatabaseXDoc As XDocument = XDocument.Load(DatabaseFilename)

        ' Determine existing capability file.
        Dim strCurrentCapabilityFilename As String = DatabaseXDoc.<database>.@capability

        ' Delete the original capability file.
        If File.Exists(strCurrentCapabilityFilename) Then
            m_Logger.Debug("Deleting original capability file " & strCurrentCapabilityFilename)
            File.Delete(strCurrentCapabilityFilename)
        End If

        ' Reassign the new capability filename.
        m_Logger.Debug("Reassigning capability file for database to " & CapabilityFilename)
        ' Only the capability attribute changes; the rest of the file is written back as it was
        ' loaded.
        DatabaseXDoc.<database>.@capability = CapabilityFilename
        DatabaseXDoc.Save(DatabaseFilename)
    End Sub

    ''' <summary>
    ''' Creates a table of product defaults keyed on the given field of the product table
    ''' </summary>
    ''' <param name="TableName">The name of the new table</param>
    ''' <param name="ShortName">The short name of the new table</param>
    ''' <param name="KeyFieldShortName">The short name of the product field that keys the defaults</param>
    Private Sub CreateProductDefaultsTable(ByVal TableName As String, ByVal ShortName As String, ByVal KeyFieldShortName As String)
        Using ProductTable As MXTable = (From SourceTable As MXTable In Tables.Cast(Of MXTable)() Where SourceTable.ShortName = "PLU").FirstOrDefault
            Dim DefaultsTable As New MXTable(TableName)
            Dim KeyColumn As MXColumn
            With DefaultsTable
                .Custom = True
                .Description = ""
                .TableNameTranslated = Translate.GetDataText(TableName)
                .ShortName = ShortName
                .Type = ProductTable.Type
                .LinkTable = False
                .TableActions.Add(New MXAction(0, "INTERNAL"))
                .Editable = True

                KeyColumn = addFieldCopies(DefaultsTable, ProductTable, KeyFieldShortName)
                ' If the product table has no such key field, the defaults table is left out of
                ' the database.
                If KeyColumn Is Nothing Then Exit Sub

                .Index.Add(KeyColumn.ColumnName)
                .IndexShortNames.Add(KeyColumn.ShortName)
                KeyColumn.IconIndex = 0
                KeyColumn.IndexID = 0
                ' Allows one defaults row per key value, for example one DID_DEFAULTS row per
                ' department ID.
                .Constraints.Add(New UniqueConstraint("Index", KeyColumn, True))

                addFieldCopies(DefaultsTable, ProductTable, "PFID")
                addFieldCopies(DefaultsTable, ProductTable, "BID")
                addFieldCopies(DefaultsTable, ProductTable, "TXID1")
                addFieldCopies(DefaultsTable, ProductTable, "TXID2")
            End With
            AddTableToDatabase(DefaultsTable)
        End Using
    End Sub

End Class
