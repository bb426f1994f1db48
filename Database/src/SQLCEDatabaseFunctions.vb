' Creates, shrinks, backs up and restores the application's SQL Server databases (ZALVIRIO,
' MXBCOMMS and a change-data database), and keeps the server connection settings in an XML file
' whose password is encrypted. LoadConnectionConfiguration fills ServerName,
' SQLServerAuthentication, SQLUsername and SQLPassword; the connection strings and bcp arguments
' are built from these values, so it must run before Init, backup or restore. Init runs the schema
' and default-data scripts for any database that cannot be opened, shrinks those that can, then
' rebuilds the shared entity context under LOCK. Backup writes a .dat data file and an XML .xml
' format file per table with bcp.exe. Restore reads them back inside one transaction on one
' connection.
Imports System.Data.SqlClient
Imports System.IO
Imports log4net
Imports GalleNix
Imports System.Xml.Linq
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo
Imports Localisation

Partial Public Class SQLCEDatabaseFunctions
    ''' <summary>
    ''' Table and database names. They are passed as DBName to the script runner and compared with
    ''' the file names found during backup and restore.
    ''' </summary>
    Public Const STR_ZALVIRIO As String = "ZALVIRIO"
    Public Const STR_MXBCOMMS As String = "MXBCOMMS"
    Public Const STR_MXSETTINGS As String = "MXSETTINGS"
    Public Const STR_SCHEDULED_TASKS As String = "SCHEDULED_TASKS"
    Public Const STR_METADATA As String = "METADATA"
    Public Const STR_USER As String = "USER"
    Public Const STR_ROLE_TABLE As String = "ROLE"
    Public Const STR_USER_IN_ROLE_TABLE As String = "USER_IN_ROLE"
    Public Const STR_SECURED_FUNCTIONS_IN_ROLE_TABLE As String = "SECURED_FUNCTIONS_IN_ROLE"
    Public Const STR_STORE As String = "STORE"

    ''' <summary>
    ''' Passed to MXCrypto in both LoadConnectionConfiguration and SaveConnectionConfiguration, so a
    ''' password saved by one can be read back by the other. It is also the default password when no
    ''' settings file exists.
    ''' </summary>
    Private Const STR_CRPTO_KEY As String = "CRYPTO_KEY_PLACEHOLDER"

    ''' <summary>
    ''' Entity Framework connection strings. {0} takes the server name and {1} the login fragment
    ''' from GetLoginForConnectionString. The ADO part sits inside single quotes in the provider
    ''' connection string.
    ''' </summary>
    Private Const CONNECTION_STRING_COMMDB_ENTITY As String = "metadata=res://*/DB.MXBCommsEntities.csdl|res://*/DB.MXBCommsEntities.ssdl|res://*/DB.MXBCommsEntities.msl;provider=System.Data.SqlClient;provider connection string='Data Source={0};Initial Catalog=MXBComms;persist security info=True;{1};MultipleActiveResultSets=True;Application Name=EntityFramework';"
    Private Const CONNECTION_STRING_DATADB_ENTITY As String = "metadata=res://*/DB.TotalsEntities.csdl|res://*/DB.TotalsEntities.ssdl|res://*/DB.TotalsEntities.msl;provider=System.Data.SqlClient;provider connection string='data source={0};initial catalog=ZALVIRIO;persist security info=True;{1};multipleactiveresultsets=True;App=EntityFramework'"

    ''' <summary>
    ''' Plain ADO.NET strings with the same placeholders. The no-catalog form is used to run CREATE
    ''' DATABASE scripts and to reach SMO, since the target catalog may not exist yet.
    ''' </summary>
    Private Const CONNECTION_STRING_COMMDB As String = "Data Source={0};Initial Catalog=MXBCOMMS;persist security info=True;{1}"
    Private Const CONNECTION_STRING_DATADB As String = "Data Source={0};Initial Catalog=ZALVIRIO;persist security info=True;{1}"
    Private Const CONNECTION_STRING_NOCATALOG As String = "Data Source={0};persist security info=True;{1}"

    ''' <summary>
    ''' Tables that BackupDatabaseBCP skips. No .dat file is written for them.
    ''' </summary>
    Private Const STR_IMDB_MM As String = "IMDB_MM"
    Private Const STR_IMDB_MMG As String = "IMDB_MMG"
    Private Const STR_IMDB_MMI As String = "IMDB_MMI"
    Private Const STR_IMDB_MMQL As String = "IMDB_MMQL"

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(SQLCEDatabaseFunctions))
    Private Shared ReadOnly m_AllColumnsSchemaData As New Dictionary(Of String, String)

    Private Shared ReadOnly m_ConnectionSettingsFilename As String = Path.Combine(Globals.ApplicationDataLocation, "ConnectionSettings.xml")

    Private Shared ReadOnly m_ZALVIRIO_DefaultFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "ZALVIRIODefaultData.sql")
    Private Shared ReadOnly m_ZALVIRIO_ReseedFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "ZALVIRIOReseed.sql")

    ''' <summary>
    ''' Folder for the per-table bcp error files, which RunBCP passes with -e. RunBCP creates it on
    ''' first use.
    ''' </summary>
    Private Shared ReadOnly m_BCPLogsLocation As String = Path.Combine(Globals.ApplicationDataLocation, "Logs", "BCP")

    ''' <summary>
    ''' Serialises the replacement of m_Context in ReCreateContext.
    ''' </summary>
    Private Shared ReadOnly LOCK As New Object
    ''' <summary>
    ''' The single shared entity context. ReCreateContext replaces it and Destroy disposes it.
    ''' </summary>
    Private Shared m_Context As ZALVIRIOEntities

    Public Shared Event RestoreProgress As RestoreProgressEventHandler

    ''' <summary>
    ''' Order matters. The databases are created first, so that the context, column data and
    ''' settings loaded afterwards read from catalogs that exist. With ZALVIRIODatabaseOnly set, the
    ''' comms and change-data databases are neither created nor shrunk.
    ''' </summary>
    Public Shared Sub Init(ByVal ZALVIRIODatabaseOnly As Boolean)
        CreateMXBusinessDatabase()

        If Not ZALVIRIODatabaseOnly Then
            CreateMXCommsDatabase()
            ' A failed open of the change-data connection counts as "missing", so the schema
            ' script runs on the no-catalog connection and creates it.
            If Not CheckDatabaseExists(ChangeDataManagement.m_ChangeDataConnection) Then
                ProcessCommandsFromFile(Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "Schema", "ChangeDataSchema.sql"), ConnectionString_NoCatalog, "CHANGEDATA")
                ' The pool keeps the failed login of the check for a while; the change data is used at once.
                SqlConnection.ClearAllPools()
            End If
        End If

        ReCreateContext()
        GetAllColumnData()
        MXSettings.RefreshSettings()
        LogTable(STR_SCHEDULED_TASKS)
    End Sub

    ''' <summary>
    ''' Disposes the current context, then runs a full Init that includes the comms and change-data
    ''' databases.
    ''' </summary>
    Public Shared Sub ReInit()
        Destroy()
        Init(False)
    End Sub

    Public Shared Sub ReInitDB1Context()
        ReCreateContext()
    End Sub

    ''' <summary>
    ''' Builds a new context on the data database and opens its connection, then reloads USERs from
    ''' the store. If that refresh throws EntityCommandExecutionException, the context is disposed
    ''' and rebuilt once, without refreshing again. Any other exception leaves the lock and reaches
    ''' the caller. The previous context is only dereferenced here, not disposed.
    ''' </summary>
    Private Shared Function ReCreateContext() As ZALVIRIOEntities
        SyncLock LOCK
            Try
                If m_Context IsNot Nothing Then
                    m_Context = Nothing
                End If

                If m_Context Is Nothing Then
                    m_Context = New ZALVIRIOEntities(ConnectionStringDataDB_Entity)
                    m_Context.Connection.Open()
                End If

                ' StoreWins overwrites any cached USER entities with the current database values.
                m_Context.Refresh(System.Data.Objects.RefreshMode.StoreWins, m_Context.USERs)
            Catch ex As System.Data.EntityCommandExecutionException
                m_Context.Dispose()
                m_Context = New ZALVIRIOEntities(ConnectionStringDataDB_Entity)
                m_Context.Connection.Open()
            End Try

            Return m_Context
        End SyncLock
    End Function

    Public Shared Sub Destroy()
        Try
            If m_Context IsNot Nothing Then
                m_Context.Dispose()
                m_Context = Nothing
            End If
        Catch ex As Exception
            m_Logger.Error(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads connection/serverName, sqlAuthentication, user and password from the settings file.
    ''' The VB XML Value property returns the first matching element's text, or Nothing if none
    ''' exists. Convert.ToBoolean turns Nothing into False and accepts the "true"/"false" text that
    ''' SaveConnectionConfiguration writes.
    ''' </summary>
    Public Shared Sub LoadConnectionConfiguration()
        Dim defaultNameSpace As XNamespace = XNamespace.Get("")

        Dim connectionName As XName = defaultNameSpace.GetName("connection")
        Dim xmlServerName As XName = defaultNameSpace.GetName("serverName")
        Dim xmlAuthentication As XName = defaultNameSpace.GetName("sqlAuthentication")
        Dim xmlUsername As XName = defaultNameSpace.GetName("user")
        Dim xmlPassword As XName = defaultNameSpace.GetName("password")

        If File.Exists(m_ConnectionSettingsFilename) Then
            Using crptoClass As New MXCrypto(STR_CRPTO_KEY)
                Dim root As XDocument = XDocument.Load(m_ConnectionSettingsFilename)
                ServerName = root.Elements(connectionName).Elements(xmlServerName).Value
                SQLServerAuthentication = Convert.ToBoolean(root.Elements(connectionName).Elements(xmlAuthentication).Value)
                SQLUsername = root.Elements(connectionName).Elements(xmlUsername).Value

                ' The password is stored encrypted and is decrypted here with the same key used
                ' when saving.
                SQLPassword = crptoClass.DecryptData(root.Elements(connectionName).Elements(xmlPassword).Value)
            End Using
        Else
            ' First run: default local SQL Express instance with SQL authentication. The defaults
            ' are saved at once, so later starts take the file branch.
            ServerName = ".\SQLEXPRESS"
            SQLServerAuthentication = True
            SQLUsername = "MXBusiness"
            SQLPassword = STR_CRPTO_KEY

            SaveConnectionConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Writes the four current connection values as one &lt;connection&gt; element. Only the
    ''' password is encrypted; server name, mode and user are written as plain text.
    ''' </summary>
    Public Shared Sub SaveConnectionConfiguration()
        Dim defaultNameSpace As XNamespace = XNamespace.Get("")

        Dim connectionName As XName = defaultNameSpace.GetName("connection")
        Dim xmlServerName As XName = defaultNameSpace.GetName("serverName")
        Dim xmlAuthentication As XName = defaultNameSpace.GetName("sqlAuthentication")
        Dim xmlUsername As XName = defaultNameSpace.GetName("user")
        Dim xmlPassword As XName = defaultNameSpace.GetName("password")

        Using crptoClass As New MXCrypto(STR_CRPTO_KEY)
            Dim path As String = System.IO.Path.GetDirectoryName(m_ConnectionSettingsFilename)
            Dim settingsDoc As New XDocument(New XDeclaration("1.0", "UTF-8", Nothing))
            settingsDoc.Add(New XElement(connectionName,
                                         New XElement(xmlServerName, ServerName),
                                         New XElement(xmlAuthentication, SQLServerAuthentication),
                                         New XElement(xmlUsername, SQLUsername),
                                         New XElement(xmlPassword, crptoClass.EncryptData(SQLPassword))))

            ' The settings folder may not exist on a first run, and XDocument.Save would fail
            ' without it.
            If Not Directory.Exists(path) Then
                Directory.CreateDirectory(path)
            End If

            settingsDoc.Save(m_ConnectionSettingsFilename)
        End Using
    End Sub

    ''' <summary>
    ''' When the data database cannot be opened, the schema script runs on the no-catalog connection
    ''' because it creates the database. The default data then runs on the new catalog. An existing
    ''' database is shrunk instead.
    ''' </summary>
    Private Shared Sub CreateMXBusinessDatabase()
        If Not CheckDatabaseExists(ConnectionStringDataDB) Then
            Dim dbCreationSchemaFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "Schema", "ZALVIRIOSchema.sql")
            ProcessCommandsFromFile(dbCreationSchemaFile, ConnectionString_NoCatalog, STR_ZALVIRIO)
            ' Waits 10 seconds between creating the database and opening a connection to it by
            ' catalog name.
            Threading.Thread.Sleep(10000)
            ProcessCommandsFromFile(m_ZALVIRIO_DefaultFile, ConnectionStringDataDB, STR_ZALVIRIO)
        Else
            CompactDatabase(STR_ZALVIRIO)
        End If
    End Sub

    ''' <summary>
    ''' Same create-or-shrink sequence as CreateMXBusinessDatabase, for MXBCOMMS with its own schema
    ''' and default-data scripts.
    ''' </summary>
    Private Shared Sub CreateMXCommsDatabase()
        If Not CheckDatabaseExists(ConnectionStringCommDB) Then
            Dim dbCreationSchemaFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "Schema", "MXBCommsSchema.sql")
            Dim defaultData As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "MXBCommsDefaultData.sql")

            ProcessCommandsFromFile(dbCreationSchemaFile, ConnectionString_NoCatalog, STR_MXBCOMMS)
            Threading.Thread.Sleep(10000)
            ProcessCommandsFromFile(defaultData, ConnectionStringCommDB, STR_MXBCOMMS)
        Else
            CompactDatabase(STR_MXBCOMMS)
        End If
    End Sub

    ''' <summary>
    ''' Runs the upgrade script against the existing data catalog. If the script file is absent,
    ''' nothing happens, because ProcessCommandsFromFile checks for the file first.
    ''' </summary>
    Private Shared Sub UpgradeMXBusinessDatabase()
        m_Logger.Debug("Running the upgrade script")

        Dim updateSchemaFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "Schema", "ZALVIRIOUpgradeSchemaScript.sql")
        ProcessCommandsFromFile(updateSchemaFile, ConnectionStringDataDB, STR_ZALVIRIO)
    End Sub


    ''' <summary>
    ''' Comms counterpart of UpgradeMXBusinessDatabase. A missing script is likewise skipped
    ''' silently.
    ''' </summary>
    Private Shared Sub UpgradeMXCommsDatabase()
        m_Logger.Debug("Running the upgrade script")

        Dim updateSchemaFile As String = Path.Combine(Globals.ApplicationLocation, "Resources", "Database Scripts", "Schema", "MXBCommsUpgradeSchemaScript.sql")
        ProcessCommandsFromFile(updateSchemaFile, ConnectionStringCommDB, STR_MXBCOMMS)
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for a single script and runs it without a transaction. A missing
    ''' file is ignored and raises no error.
    ''' </summary>
    Private Shared Sub ProcessCommandsFromFile(ByVal Filename As String, ByVal ConnString As String, ByVal DBName As String)
        If File.Exists(Filename) Then
            Using Conn As New SqlConnection(ConnString)
                Conn.Open()
                ProcessCommandsFromFileWithConnection(Filename, DBName, Conn, Nothing)
            End Using
        End If
    End Sub

    Private Shared Sub ProcessCommandsFromFileWithConnection(ByVal Filename As String, ByVal DBName As String, ByVal Conn As SqlConnection, ByVal Trans As SqlTransaction)
        Dim script As String = File.ReadAllText(Filename)
        ' Multiline makes ^ and $ match at line boundaries, so "CREATE TABLE A (...)\nGO\nINSERT
        ' ..." becomes two batches. A GO inside a longer line does not split. The match is
        ' case-sensitive, so a line holding only lowercase "go" does not split either.
        Dim splitter As String = "^\s*GO\s*$"
        ' The script is split on the lines that hold only GO. Pieces that are only whitespace are
        ' skipped after Trim.
        Dim split_commands As String() = Text.RegularExpressions.Regex.Split(script, splitter, Text.RegularExpressions.RegexOptions.Multiline)
        ' Trans may be Nothing. Each batch then commits on its own, and a failure leaves the
        ' earlier batches applied.
        Dim command As New SqlCommand

        Try
            command.Connection = Conn
            command.Transaction = Trans
            ' The timeout comes from MXSettings. Init refreshes MXSettings only after the
            ' databases are created.
            command.CommandTimeout = MXSettings.App_SQLCommandTimeout

            For Each i As String In split_commands
                ' Any batch containing CREATE DATABASE is replaced whole. The files go under
                ' ApplicationDataLocation\Database and are named after DBName. The logical names
                ' are always ZALVIRIO and ZALVIRIO_log, whichever database is created.
                If i.Contains("CREATE DATABASE") Then
                    i = "CREATE DATABASE [" & DBName & "] ON " & _
                            " PRIMARY ( NAME = N'ZALVIRIO', FILENAME = N'" & Globals.ApplicationDataLocation & "\Database\" & DBName & ".mdf' , SIZE = 10MB , MAXSIZE = UNLIMITED, FILEGROWTH = 1024KB ) " & _
                            "LOG ON ( NAME = N'ZALVIRIO_log', FILENAME = N'" & Globals.ApplicationDataLocation & "\Database\" & DBName & "_log.ldf' , SIZE = 1024KB , MAXSIZE = 2048GB , FILEGROWTH = 10%)"
                End If

                command.CommandText = i.Trim()

                If command.CommandText <> "" Then
                    m_Logger.Trace("    Executing statement " + command.CommandText)

                    ' Any SQL error propagates and stops the remaining batches. The Finally still
                    ' disposes the command.
                    command.ExecuteNonQuery()
                End If
            Next
        Finally
            If command IsNot Nothing Then
                command.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens and closes a connection. Any exception, including a missing server or bad credentials,
    ''' is treated as "database does not exist".
    ''' </summary>
    Private Shared Function CheckDatabaseExists(ByVal ConnString As String) As Boolean
        Dim bFound As Boolean = False

        Try
            Using conn As New SqlConnection(ConnString)
                conn.Open()
                conn.Close()
            End Using

            bFound = True
        Catch ex As Exception
            m_Logger.Debug("Database does not exsit")
        End Try

        Return bFound
    End Function

    ''' <summary>
    ''' Connects through SMO on the no-catalog connection and shrinks the named database, logging
    ''' data and log sizes in MB before and after. Errors, such as an unknown database name, are
    ''' logged and not rethrown.
    ''' </summary>
    Public Shared Sub CompactDatabase(ByVal DatabaseName As String)
        m_Logger.Debug("Compacting database " + DatabaseName)

        Try

            Using Conn As New SqlConnection(ConnectionString_NoCatalog)
                Conn.Open()
                Dim svrConn As ServerConnection = New ServerConnection(Conn)
                Dim Svr As New Server(svrConn)
                Dim db As Microsoft.SqlServer.Management.Smo.Database = Svr.Databases(DatabaseName)
                m_Logger.DebugFormat("Size before shrink = {0}MB", db.Size)

                For Each log As LogFile In db.LogFiles
                    m_Logger.DebugFormat("Size of log ({0}) before shrink = {1}MB", log.FileName, log.Size)
                Next

                m_Logger.Debug("Shrinking database now")
                ' The first argument asks SMO to leave 20 percent free space in the files after
                ' shrinking.
                db.Shrink(20, ShrinkMethod.Default)
                ' Without Refresh, SMO would report the cached pre-shrink sizes.
                db.Refresh()
                m_Logger.DebugFormat("Size after shrink = {0}MB", db.Size)

                For Each log As LogFile In db.LogFiles
                    m_Logger.DebugFormat("Size of log ({0}) after shrink = {1}MB", log.FileName, log.Size)
                Next
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a no-catalog connection string from the current settings and opens it. A failed login
    ''' or an unreachable server throws to the caller, so it validates the settings before they are
    ''' used.
    ''' </summary>
    Public Shared Sub CheckConnectionProperties()
        Dim connString As String = String.Format(CONNECTION_STRING_NOCATALOG, ServerName, GetLoginForConnectionString(SQLServerAuthentication, SQLUsername, SQLPassword))

        Using Conn As New SqlConnection(connString)
            Conn.Open()
            Conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' For example, True with "u" and "p" gives "user id=u;password=p". False gives "Integrated
    ''' Security=True" and ignores Username and Password.
    ''' </summary>
    Public Shared Function GetLoginForConnectionString(ByVal SQLAuthentication As Boolean, ByVal Username As String, ByVal Password As String) As String
        If SQLAuthentication Then
            Return String.Format("user id={0};password={1}", Username, Password)
        Else
            Return "Integrated Security=True"
        End If
    End Function

    ''' <summary>
    ''' Creates Location if needed, then writes two files per table, named after it. For table STORE
    ''' in ZALVIRIO these are Location\STORE.dat, exported with "SELECT * FROM
    ''' ZALVIRIO.dbo.[STORE]", and Location\STORE.xml from the table definition. A bcp failure
    ''' throws and stops the loop, leaving earlier tables' files in place.
    ''' </summary>
    Public Shared Sub BackupDatabaseBCP(ByVal Location As String, ByVal DatabaseName As DatabaseNamesEnum)
        m_Logger.DebugFormat("Backing up database {0} to {1}", DatabaseName, Location)

        Dim ZALVIRIOTableList As List(Of String) = SQLCEDatabaseFunctions.GetUserDefinedTables(DatabaseName)

        If Not Directory.Exists(Location) Then
            m_Logger.Debug("Creating directory " + Location)

            System.IO.Directory.CreateDirectory(Location)
        End If

        For Each Table As String In ZALVIRIOTableList
            Select Case Table
                Case STR_IMDB_MM, STR_IMDB_MMG, STR_IMDB_MMI, STR_IMDB_MMQL
                    m_Logger.Debug("Skipping table " + Table)
                Case Else
                    m_Logger.Debug("Exporting " + Table)
                    Dim SQL As String = String.Format("SELECT * FROM " + DatabaseName.ToString + ".dbo.[{0}]", Table)
                    Dim DataFilename As String = Path.Combine(Location, Table & ".dat")
                    Dim FormatFilename As String = Path.Combine(Location, Table & ".xml")

                    m_Logger.Debug("Generating data file " + DataFilename)
                    RunBCP(BCPModeEnum.DataMode, SQL, Table, DataFilename, DatabaseName)

                    m_Logger.Debug("Generating Format file " + FormatFilename)
                    RunBCP(BCPModeEnum.FormatMode, "", Table, FormatFilename, DatabaseName)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds the bcp.exe command line and runs it. -w writes Unicode and -C ACP sets the code
    ''' page. -T uses Windows authentication, while -U and -P pass the SQL login. -e names the error
    ''' file. In format mode, "format nul -f" with -x writes an XML format file without exporting
    ''' data. A non-zero exit code throws an ApplicationException with translated text.
    ''' </summary>
    Private Shared Function RunBCP(ByVal Mode As BCPModeEnum, ByVal SQL As String, ByVal TableName As String, ByVal Filename As String, ByVal DatabaseName As DatabaseNamesEnum) As Boolean
        Dim Result As Boolean
        Dim Cmd As String
        Dim LogFile As String

        If Not Directory.Exists(m_BCPLogsLocation) Then
            m_Logger.Debug("Creating directory " + m_BCPLogsLocation)

            Directory.CreateDirectory(m_BCPLogsLocation)
        End If

        ' bcp "select * from TABLENAME" queryout test.dat -w -T -e bcp.log -S localhost
        If Mode = BCPModeEnum.DataMode Then
            LogFile = Path.Combine(m_BCPLogsLocation, TableName & ".data.log")

            If SQLServerAuthentication Then
                ' Chr(34) quotes the query and paths. Example: "SELECT * FROM
                ' ZALVIRIO.dbo.[STORE]" queryout "C:\B\STORE.dat" -w -C ACP -T -S .\SQLEXPRESS -e
                ' "...\BCP\STORE.data.log".
                Cmd = String.Format("{0}{1}{0} queryout {0}{2}{0} -w -C ACP -S {3} -U {5} -P {6} -e {0}{4}{0}",
                                   Chr(34), SQL, Filename, ServerName, LogFile, SQLUsername, SQLPassword)
            Else
                Cmd = String.Format("{0}{1}{0} queryout {0}{2}{0} -w -C ACP -T -S {3} -e {0}{4}{0}",
                                   Chr(34), SQL, Filename, ServerName, LogFile)
            End If
        Else
            LogFile = Path.Combine(m_BCPLogsLocation, TableName & ".format.log")

            If SQLServerAuthentication Then
                Cmd = String.Format(DatabaseName.ToString + ".dbo.[{0}] format nul -f {1}{2}{1} -w -C ACP -x -S {3} -U {5} -P {6} -e {1}{4}{1}",
                                   TableName, Chr(34), Filename, ServerName, LogFile, SQLUsername, SQLPassword)
            Else
                Cmd = String.Format(DatabaseName.ToString + ".dbo.[{0}] format nul -f {1}{2}{1} -w -C ACP -x -T -S {3} -e {1}{4}{1}",
                                   TableName, Chr(34), Filename, ServerName, LogFile)
            End If
        End If

        If SQLServerAuthentication Then
            ' The password is masked only in the logged text. The arguments passed to bcp still
            ' contain it.
            m_Logger.Debug("BCP Arguments - " + Cmd.Replace(SQLPassword, "[PASSWORDWASHERE]"))
        Else
            m_Logger.Debug("BCP Arguments - " + Cmd)
        End If

        Using Some As New Process
            ' ProgramW6432 resolves to the 64-bit Program Files folder. bcp.exe is expected under
            ' that folder's ODBC 170 client tools path.
            Dim Location As String = System.Environment.GetEnvironmentVariable("ProgramW6432")

            With Some.StartInfo
                .FileName = Path.Combine(Location, "Microsoft SQL Server", "Client SDK", "ODBC", "170", "Tools", "Binn", "bcp.exe")
                .Arguments = Cmd
                .CreateNoWindow = True
                .WindowStyle = ProcessWindowStyle.Hidden
            End With

            Some.Start()
            ' Blocks without a timeout until bcp exits.
            Some.WaitForExit()

            m_Logger.Debug("BCP Exit code = " & Some.ExitCode)

            If Some.ExitCode <> 0 Then
                Throw New ApplicationException(String.Format(Translate.GetScreenText("BCP failed to export SQL Server data for table {0}"), TableName))
            End If
        End Using

        Return Result
    End Function

    ''' <summary>
    ''' Only *.dat files are considered. An empty folder returns at once, without even calling Init.
    ''' Otherwise both databases are ensured, files without a matching table are dropped, and the
    ''' import runs in one transaction: clear STORE, decide on the security tables, load each table,
    ''' then apply the post-restore adjustments. Any failure rolls back everything.
    ''' </summary>
    Public Shared Sub RestoreDatabase(ByVal Location As String, ByVal DatabaseName As DatabaseNamesEnum, ByVal MXBusinessVersionFromProject As String)
        m_Logger.DebugFormat("Restoring file {0} to database {1}", Location, DatabaseName)

        Dim FileList As List(Of String) = Directory.GetFiles(Location, "*.dat").ToList

        m_Logger.DebugFormat("There are {0} to import", FileList.Count)

        If FileList.Count > 0 Then
            Init(False)

            ' The match is case-insensitive, so STORE.dat and store.dat both map to the STORE
            ' table.
            Dim ExistingTables As New HashSet(Of String)(GetUserDefinedTables(DatabaseName), StringComparer.OrdinalIgnoreCase)

            For Each skippedFile As String In FileList.Where(Function(f) Not ExistingTables.Contains(Path.GetFileNameWithoutExtension(f)))
                m_Logger.Debug(Path.GetFileNameWithoutExtension(skippedFile) + " will not be restored")
            Next

            FileList = FileList.Where(Function(f) ExistingTables.Contains(Path.GetFileNameWithoutExtension(f))).ToList

            Dim SQLConnectionString As String

            If DatabaseName = DatabaseNamesEnum.ZALVIRIO Then
                SQLConnectionString = ConnectionStringDataDB
            Else
                SQLConnectionString = ConnectionStringCommDB
            End If

            Dim LoggedConnectionString As String = SQLConnectionString

            ' The check for an empty password matters because String.Replace throws on an empty
            ' search string.
            If SQLServerAuthentication AndAlso Not String.IsNullOrEmpty(SQLPassword) Then
                LoggedConnectionString = LoggedConnectionString.Replace(SQLPassword, "[PASSWORDWASHERE]")
            End If

            m_Logger.Debug("Connection string - " + LoggedConnectionString)

            Using Conn As New SqlConnection(SQLConnectionString)
                Conn.Open()

                Using Trans As SqlTransaction = Conn.BeginTransaction
                    Try
                        ClearTableForRestore(Conn, Trans, STR_STORE, FileList)

                        ' This must run before the import loop, because its result decides which
                        ' tables the loop skips. The user and role tables are only in ZALVIRIO.
                        Dim ShouldImportRoles As Boolean = DatabaseName = DatabaseNamesEnum.ZALVIRIO AndAlso ImportFunctionsInRolesIntoTemp(DatabaseName.ToString, Location, Conn, Trans)

                        For Each file As String In FileList
                            Try
                                Dim TableName As String = Path.GetFileNameWithoutExtension(file)

                                ' A table is loaded only if it passes both checks. The second one
                                ' skips the four user and role tables unless ShouldImportRoles is
                                ' True.
                                If (Not IsTableProtected(TableName)) AndAlso Not (IsTableProtectedFromRestore(TableName, ShouldImportRoles)) Then
                                    m_Logger.Debug("Processing file " + file)

                                    Dim HasIdentity As Boolean = DoesTableHaveIdentityColummn(Conn, Trans, TableName)
                                    Dim SQLStatement As String = GetRestoreQuery(DatabaseName.ToString, TableName, HasIdentity, file)

                                    m_Logger.Trace("Executing statement " + SQLStatement)

                                    Dim Cmd As New SqlCommand(SQLStatement, Conn, Trans)
                                    Cmd.CommandTimeout = MXSettings.App_SQLCommandTimeout
                                    Cmd.ExecuteNonQuery()
                                Else
                                    m_Logger.Debug(TableName + " will not be restored")
                                End If
                            Catch tddnee As TableDoesNotExistException
                                ' A missing table is only logged, and the loop continues with the
                                ' next file inside the same transaction.
                                m_Logger.Debug(tddnee.Message)
                            End Try
                        Next

                        ' Runs inside the transaction before Commit, so a failure here also undoes
                        ' every imported table.
                        TweakDatabaseAfterRestore(Conn, Trans, MXBusinessVersionFromProject)

                        Trans.Commit()
                    Catch ex As Exception
                        ' Throw without an argument rethrows the original exception after the
                        ' rollback.
                        Trans.Rollback()

                        Throw

                    End Try
                End Using
            End Using

            ' Runs only after a successful commit, and only for ZALVIRIO.
            If DatabaseName = DatabaseNamesEnum.ZALVIRIO Then
                SynchroniseSerialNumbers()
                MXSettings.RefreshSettings()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True (skip) for USER, ROLE, USER_IN_ROLE and SECURED_FUNCTIONS_IN_ROLE only when
    ''' ShouldImportRoles is False. For example, "ROLE" with False gives True. Every other name
    ''' gives False.
    ''' </summary>
    Private Shared Function IsTableProtectedFromRestore(ByVal TableName As String, ByVal ShouldImportRoles As Boolean) As Boolean
        Select Case TableName
            Case STR_USER, STR_ROLE_TABLE, STR_USER_IN_ROLE_TABLE, STR_SECURED_FUNCTIONS_IN_ROLE_TABLE
                Return Not ShouldImportRoles
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Copies the column layout of SECURED_FUNCTIONS_IN_ROLE into a session temp table with SELECT
    ''' TOP 0 ... INTO, and bulk loads the backup's .dat using its .xml format file. It then looks
    ''' for any row with ID below 100. ExecuteScalar returns Nothing when no row matches, which
    ''' gives True. Otherwise the temp table is dropped and False is returned. For example, backup
    ''' IDs 5 and 150 give False, while 120 and 150 give True.
    ''' </summary>
    Private Shared Function ImportFunctionsInRolesIntoTemp(ByVal DatabaseName As String, ByVal Location As String, ByVal Conn As SqlConnection, ByVal Trans As SqlTransaction) As Boolean
        Dim sql As String = "USE {0}; SELECT TOP 0 * INTO [#{1}_TEMP] FROM [{1}]; BULK INSERT [#{1}_TEMP] FROM '{2}' WITH (FORMATFILE = '{3}'); SELECT 1 FROM [#{1}_TEMP] WHERE ID < 100;"
        ' Single quotes in the paths are doubled so they stay inside the SQL string literals. If
        ' either file is missing, BULK INSERT raises an error, and RestoreDatabase rolls back the
        ' restore.
        Dim sqlStatement As String = String.Format(sql, DatabaseName, STR_SECURED_FUNCTIONS_IN_ROLE_TABLE, Path.Combine(Location, "SECURED_FUNCTIONS_IN_ROLE.dat").Replace("'", "''"), Path.Combine(Location, "SECURED_FUNCTIONS_IN_ROLE.xml").Replace("'", "''"))

        m_Logger.Trace("Executing statement " + sqlStatement)

        Dim Cmd As New SqlCommand(sqlStatement, Conn, Trans)
        Cmd.CommandTimeout = MXSettings.App_SQLCommandTimeout

        If Cmd.ExecuteScalar Is Nothing Then
            Return True
        End If

        ' The # temp table belongs to this connection's session, so the drop must run on the same
        ' Conn and Trans.
        sqlStatement = String.Format("USE {0}; DROP TABLE #{1}_TEMP;", DatabaseName, STR_SECURED_FUNCTIONS_IN_ROLE_TABLE)
        m_Logger.Trace("Executing statement " + sqlStatement)

        Cmd = New SqlCommand(sqlStatement, Conn, Trans)
        Cmd.CommandTimeout = MXSettings.App_SQLCommandTimeout
        Cmd.ExecuteNonQuery()

        Return False
    End Function
End Class
