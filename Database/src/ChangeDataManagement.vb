' Queues edits to PLU and PLUBAND rows for other peer instances in a CHANGES table on SQL Server,
' and applies the changes queued for this instance. AddChange builds a ChangeDataRow, serializes
' it and inserts one copy per peer, keyed by the peer's key. ImportChanges reads the rows
' addressed to this instance, writes them into the in-memory database, then deletes them by ID.
' Every delete path ends with a database shrink, and most entry points act only when the
' application runs as a peer.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports log4net
Imports GalleNix

Public Class ChangeDataManagement

    Private Const STR_INSERT_SQL As String = "INSERT INTO [CHANGES] ([INSTANCE], [TABLE_NAME], [CLOB]) VALUES (@INSTANCE, @TABLE_NAME, @CLOB)"
    Private Const STR_SELECT_SQL As String = "SELECT * FROM [CHANGES] WHERE INSTANCE = @INSTANCE"
    Private Const STR_DELETE_SQL As String = "DELETE FROM [CHANGES] WHERE INSTANCE = @INSTANCE"
    Private Const STR_DELETE_BY_ID_SQL As String = "DELETE FROM [CHANGES] WHERE ID = @ID"
    Private Const STR_DELETE_EVERYTHING_SQL As String = "DELETE FROM [CHANGES]"
    Private Const STR_SHRINK_DATABASE_SQL As String = "DBCC SHRINKDATABASE (0)"

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(ChangeDataManagement))
    ''' <summary>
    ''' Value matched against the INSTANCE column when this instance's changes are read or deleted;
    ''' Nothing is sent as an empty string.
    ''' </summary>
    Private Shared ReadOnly m_InstanceName As String = IniFile.GetShortInstanceName()
    Private Shared ReadOnly m_LocalDBFilename As String = IniFile.GetAppDataFolderWithoutInstanceName() & "Change Data\ChangeData15.mdf"
    ''' <summary>
    ''' The CHANGES catalog on the configured server (ChangeDataSchema.sql, created by SQLCEDatabaseFunctions.Init).
    ''' </summary>
    Friend Shared ReadOnly Property m_ChangeDataConnection As String
        Get
            ' Rebuilt on each access from the current server and login settings, with
            ' MultipleActiveResultSets enabled.
            Return String.Format("Data Source={0};Initial Catalog=CHANGEDATA;{1};MultipleActiveResultSets=True", SQLCEDatabaseFunctions.ServerName, SQLCEDatabaseFunctions.GetLoginForConnectionString(SQLCEDatabaseFunctions.SQLServerAuthentication, SQLCEDatabaseFunctions.SQLUsername, SQLCEDatabaseFunctions.SQLPassword))
        End Get
    End Property

#Region "Adding Changes"

    ''' <summary>
    ''' Queues every row of the product table in full (CompareVersions False) and returns the total
    ''' number of CHANGES rows inserted across all peers.
    ''' </summary>
    Public Shared Function GenerateFullChangesFromIMDb(IMDb As MXDatabase) As Integer
        Dim Counter As Integer
        If MXSettings.App_IsPeer And IMDb IsNot Nothing Then
            Dim Table As MXTable = IMDb.GetProductTable
            If Table IsNot Nothing Then
                For Each Row As DataRow In Table.Rows
                    Counter += AddChange(Row, False)
                Next
            End If
        End If
        Return Counter
    End Function

    ''' <summary>
    ''' Returns the number of rows inserted, one per peer, so one changed row with three peers gives
    ''' 3. It returns 0 when this is not a peer, when the row's data set isn't an MXDatabase or is a
    ''' conversion database, when there are no peers, for any other table, or when nothing changed.
    ''' </summary>
    Public Shared Function AddChange(Row As DataRow, CompareVersions As Boolean) As Integer
        Dim Counter As Integer
        If MXSettings.App_IsPeer And Row IsNot Nothing Then
            Dim Table As MXTable = Row.Table
            Dim MXDatabase As MXDatabase = TryCast(Table.DataSet, MXDatabase)
            If MXDatabase Is Nothing Then
                Return 0
            End If
            If MXDatabase.IsConversionDatabase Then
                Return 0
            End If
            Dim Peers As Dictionary(Of String, String) = PeerManagement.Peers
            If Peers.Count > 0 Then
                Select Case Table.ShortName
                    Case "PLU", "PLUBAND"
                        m_Logger.TraceFormat("There are {0} peers", Peers.Count)
                        Dim ChangeRow = ChangeDataRow.GetChangedDataRow(Table, Row, CompareVersions)
                        If ChangeRow IsNot Nothing Then
                            m_Logger.Trace("Connecting to " & m_ChangeDataConnection)
                            Using CN As New SqlConnection(m_ChangeDataConnection)
                                CN.Open()
                                ' All peer inserts share one transaction. An exception before
                                ' Commit leaves none of them stored, so peers never receive a
                                ' partial set.
                                Using TR As SqlTransaction = CN.BeginTransaction
                                    For Each Peer In Peers
                                        Dim Sql As String = STR_INSERT_SQL
                                        m_Logger.Debug("Inserting SQL " & Sql)
                                        Using CM As New SqlCommand(Sql, CN, TR)
                                            ' The peer's key is stored as INSTANCE; the reading
                                            ' side selects rows whose INSTANCE equals its own
                                            ' short instance name.
                                            CM.Parameters.AddWithValue("@INSTANCE", Peer.Key)
                                            CM.Parameters.AddWithValue("@TABLE_NAME", If(ChangeRow.TableName, String.Empty))
                                            Dim ClobData As Byte() = GalleNix.Common.SerializeObject(ChangeRow)
                                            ' The serialized ChangeDataRow is stored as varbinary
                                            ' sized to its exact byte count.
                                            CM.Parameters.Add("@CLOB", SqlDbType.VarBinary, ClobData.Length).Value = ClobData
                                            CM.ExecuteNonQuery()
                                        End Using
                                        Counter += 1
                                    Next
                                    TR.Commit()
                                End Using
                            End Using
                        End If
                End Select
            End If
        End If
        Return Counter
    End Function

#End Region

#Region "Removing Changes"

    ''' <summary>
    ''' FromImport lets a non-peer apply queued changes. ImportMode stays on while changes are
    ''' applied and is switched off in Finally, even on failure. Queued rows are deleted only after
    ''' every change has been applied, so an exception skips the delete and the rows remain queued.
    ''' Changes for tables not found by short name are not applied but are still deleted.
    ''' </summary>
    Public Shared Sub ImportChanges(ByRef IMDb As MXDatabase, Optional FromImport As Boolean = False)
        If IMDb IsNot Nothing AndAlso (MXSettings.App_IsPeer Or FromImport) Then
            Dim Changes = GetChangesForInstnace()
            m_Logger.TraceFormat("There are {0} changes to import", Changes.Count)
            IMDb.ImportMode = True
            Try
            For Each Change In Changes
                m_Logger.Debug("Processing Change with ID " & Change.Key)
                Dim Table = IMDb.GetTableByShortName(Change.Value.TableName)
                If Table IsNot Nothing Then
                    Dim NVs As New Dictionary(Of String, Object)
                    Dim State As Integer
                    For Each Col As ChangeDataColumn In Change.Value.Columns
                        ' If a short name appears twice in one change, the first value wins.
                        If Not NVs.ContainsKey(Col.ShortName) Then
                            Select Case Col.ShortName
                                Case "_CF"
                                    ' A stored state of 0 is treated as Valid; the resulting state
                                    ' also decides between deletion and add below.
                                    State = CInt(Col.Value)
                                    If State = 0 Then
                                        State = VersionNumber.Valid
                                    End If
                                    NVs.Add(Col.ShortName, State)
                                ' The incoming timestamp is dropped so that the local time added
                                ' below can't raise a duplicate-key error from Dictionary.Add.
                                Case "_TS"
                                Case Else
                                    NVs.Add(Col.ShortName, Col.Value)
                            End Select
                        End If
                    Next
                    NVs.Add("_TS", DateTime.Now)
                    ' Only ToDelete marks the record deleted; any other state is applied through
                    ' AddRecord.
                    Select Case State
                        Case VersionNumber.ToDelete
                            m_Logger.Debug("Change is a deletion")
                            Table.MarkRecordAsDeletedFromNameValuePairs(NVs)
                        Case Else
                            m_Logger.Debug("Change is a modification")
                            Table.AddRecord(NVs, Nothing, False, False)
                    End Select
                End If
            Next
            Finally
                IMDb.ImportMode = False
            End Try
            DeleteChangesByID(Changes.Keys)
        End If
    End Sub

    ''' <summary>
    ''' Returns the queued changes addressed to this instance, keyed by their CHANGES ID so they can
    ''' later be deleted one by one. Each CLOB is deserialized back into a ChangeDataRow.
    ''' </summary>
    Private Shared Function GetChangesForInstnace() As Dictionary(Of Long, ChangeDataRow)
        Dim Rtn As New Dictionary(Of Long, ChangeDataRow)
        m_Logger.Trace("Connecting to " & m_ChangeDataConnection)
        Using CN As New SqlConnection(m_ChangeDataConnection)
            CN.Open()
            Dim Sql As String = STR_SELECT_SQL
            m_Logger.Debug("Getting changes - " & Sql)
            Using CM As New SqlCommand(Sql, CN)
                CM.Parameters.AddWithValue("@INSTANCE", If(m_InstanceName, String.Empty))
                Using RDR As DbDataReader = CM.ExecuteReader()
                    Do While RDR.Read()
                        Dim ID = CLng(RDR("ID"))
                        Dim ChangeRow As ChangeDataRow = GalleNix.Common.DeserializeObject(CType(RDR("CLOB"), Byte()))
                        Rtn.Add(ID, ChangeRow)
                    Loop
                End Using
            End Using
        End Using
        Return Rtn
    End Function

    ''' <summary>
    ''' Removes every change queued for this instance without applying it, in one transaction, then
    ''' shrinks the database.
    ''' </summary>
    Public Shared Sub DeleteChangesForInstance(Optional FromImport As Boolean = False)
        If MXSettings.App_IsPeer Or FromImport Then
            Using CN As New SqlConnection(m_ChangeDataConnection)
                CN.Open()
                Using TR As SqlTransaction = CN.BeginTransaction
                    Dim Sql As String = STR_DELETE_SQL
                    m_Logger.Debug("Deleting changes for - " & Sql)
                    Using CM As New SqlCommand(Sql, CN, TR)
                        CM.Parameters.AddWithValue("@INSTANCE", If(m_InstanceName, String.Empty))
                        CM.ExecuteNonQuery()
                    End Using
                    TR.Commit()
                End Using
            End Using
            CompactDatabase()
        End If
    End Sub

    ''' <summary>
    ''' Empties the CHANGES table for all instances; only a peer does this.
    ''' </summary>
    Public Shared Sub DeleteAllChangesForAllInstances()
        If MXSettings.App_IsPeer Then
            Using CN As New SqlConnection(m_ChangeDataConnection)
                CN.Open()
                Using TR As SqlTransaction = CN.BeginTransaction
                    m_Logger.Debug("Deleting all changes & - DELETE FROM [CHANGES]")
                    Using CM As New SqlCommand(STR_DELETE_EVERYTHING_SQL, CN, TR)
                        CM.ExecuteNonQuery()
                    End Using
                    TR.Commit()
                End Using
            End Using
            CompactDatabase()
        End If
    End Sub

    ''' <summary>
    ''' All deletes share one transaction, with one command per ID. With no IDs the transaction
    ''' commits nothing, and the shrink still runs.
    ''' </summary>
    Private Shared Sub DeleteChangesByID(IDs As IEnumerable(Of Long))
        Using CN As New SqlConnection(m_ChangeDataConnection)
            CN.Open()
            Using TR As SqlTransaction = CN.BeginTransaction
                For Each ID In IDs
                    Using CM As New SqlCommand(STR_DELETE_BY_ID_SQL, CN, TR)
                        CM.Parameters.AddWithValue("@ID", ID)
                        CM.ExecuteNonQuery()
                    End Using
                Next
                TR.Commit()
            End Using
        End Using
        CompactDatabase()
    End Sub

    ''' <summary>
    ''' SHRINKDATABASE with 0 targets the current database, which is CHANGEDATA from the connection
    ''' string's Initial Catalog.
    ''' </summary>
    Private Shared Sub CompactDatabase()
        Using CN As New SqlConnection(m_ChangeDataConnection)
            CN.Open()
            m_Logger.Debug("Shrinking database")
            Using CM As New SqlCommand(STR_SHRINK_DATABASE_SQL, CN)
                CM.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Class
