' Rebuilds and restores the SQL Server databases behind the application: it bulk-loads table
' backups, wipes or drops databases, and reverts the ZALVIRIO database to its defaults. Restore
' helpers build per-table T-SQL batches and run them on a caller's connection and transaction,
' while the public methods open their own connections. Reverting runs in one transaction: list the
' tables, switch off their constraints, empty every unprotected table, reseed, switch constraints
' back on and load the default data. On any failure that transaction is rolled back and the error
' is rethrown as an ApplicationException.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports log4net
Imports Localisation
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo
Imports GalleNix

Partial Public Class SQLCEDatabaseFunctions


    ''' <summary>
    ''' Builds one T-SQL batch that empties a table and reloads it from a bulk-load data file, e.g.
    ''' C:\bk\USER.csv is read with the format file C:\bk\USER.xml. Single quotes in both paths are
    ''' doubled so they stay valid inside the quoted literals.
    ''' </summary>
    Private Shared Function GetRestoreQuery(DatabaseName As String, TableName As String, HasIdentity As Boolean, Filename As String) As String

        Dim Builder As New Text.StringBuilder
        Dim FormatFileName As String = Path.Combine(Path.GetDirectoryName(Filename), Path.GetFileNameWithoutExtension(Filename) & ".xml")

        ' USE switches the connection to the target database, so every following statement in the
        ' batch runs there.
        Builder.AppendFormat("USE {0};", DatabaseName)

        'Delete the current contents of the table
        Dim Where As String = ""
        ' The same filter is used twice: it keeps built-in rows (admin, SERVICE) when the table is
        ' emptied, and for the temp-table route it also drops those rows from the loaded data so
        ' they don't clash with the rows that were kept.
        Select Case TableName
            Case STR_USER : Where = " WHERE ID != 'admin'"
            Case STR_ROLE_TABLE : Where = " WHERE ID != 'SERVICE'"
            Case STR_USER_IN_ROLE_TABLE : Where = " WHERE USER_ID != 'admin'"
            Case STR_SECURED_FUNCTIONS_IN_ROLE_TABLE : Where = " WHERE ROLE != 'SERVICE'"
        End Select


        Builder.AppendFormat(" DELETE FROM [{0}]{1};", TableName, Where)
        Select Case TableName
            ' These tables load into an empty #temp copy with the same columns (SELECT TOP 0
            ' INTO), then copy across only the rows that pass the filter; the temp table is
            ' dropped at the end of the batch.
            Case STR_USER, STR_ROLE_TABLE, STR_USER_IN_ROLE_TABLE
                Dim TempTable As String = String.Format("#{0}_TEMP", TableName)
                Builder.AppendFormat(" SELECT TOP 0 * INTO [{0}] FROM [{1}];", TempTable, TableName)
                Builder.AppendFormat(" BULK INSERT [{0}] FROM '{1}' WITH (FORMATFILE = '{2}');", TempTable, Filename.Replace("'", "''"), FormatFileName.Replace("'", "''"))
                Builder.AppendFormat(" INSERT INTO [{0}] SELECT * FROM [{1}]{2};", TableName, TempTable, Where)
                Builder.AppendFormat(" DROP TABLE {0};", TempTable)
            Case STR_SECURED_FUNCTIONS_IN_ROLE_TABLE
                Dim TempTable As String = String.Format("#{0}_TEMP", TableName)
                Builder.AppendFormat(" INSERT INTO [{0}] SELECT * FROM [{1}]{2};", TableName, TempTable, Where)
                Builder.AppendFormat(" DROP TABLE {0};", TempTable)
            ' Other tables load straight in; with an identity column, KEEPIDENTITY and
            ' IDENTITY_INSERT keep the identity values from the file instead of generating new
            ' ones.
            Case Else
                'Enable insertion of identity columns
                If HasIdentity Then
                    Builder.AppendFormat(" SET IDENTITY_INSERT [{0}] ON;", TableName)
                End If

                'Add the bulk insert statement
                Builder.AppendFormat(" BULK INSERT [{0}] FROM '{1}' WITH (FORMATFILE = '{2}'{3});", TableName, Filename.Replace("'", "''"), FormatFileName.Replace("'", "''"), If(HasIdentity, ", KEEPIDENTITY", ""))

                'Turn off insertion of identity columns
                If HasIdentity Then
                    Builder.AppendFormat(" SET IDENTITY_INSERT [{0}] OFF;", TableName)
                End If
        End Select

        Return Builder.ToString

    End Function

    ''' <summary>
    ''' Only the store table gets extra clearing, and only when the restore files include one
    ''' matching MXB_STOR_IMPORT_*.csv; other names or no match leave the database untouched.
    ''' </summary>
    Private Shared Sub ClearTableForRestore(Conn As SqlConnection, Trans As SqlTransaction, TableName As String, Filenames As List(Of String))

        Select Case TableName
            Case STR_STORE

                Dim Filename As String = Filenames.Where(Function(os) os Like "MXB_STOR_IMPORT_*.csv").FirstOrDefault

                If Not String.IsNullOrEmpty(Filename) Then
                    Dim Builder As New Text.StringBuilder

                    ' SCALE and NETWORK are emptied before STORE, all in one batch inside the
                    ' caller's transaction.
                    Builder.Append("DELETE FROM SCALE;")
                    Builder.Append("DELETE FROM NETWORK;")
                    Builder.Append("DELETE FROM STORE;")

                    m_Logger.Debug("Clearing SQL = " & Builder.ToString)

                    Using Command As New SqlCommand(Builder.ToString, Conn, Trans)
                        Command.CommandTimeout = MXSettings.App_SQLCommandTimeout
                        Command.ExecuteNonQuery()
                    End Using
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Adds secured-function rows for the STANDARD role when the restored data comes from an older
    ''' version than the listed thresholds.
    ''' </summary>
    Private Shared Sub TweakDatabaseAfterRestore(Conn As SqlConnection, Trans As SqlTransaction, MXBusinessVersionFromProject As String)


        Dim AppVersion As String = IniFile.GetVersion()
        Dim Builder As New Text.StringBuilder

        Dim MXBusinessVersion As Integer = 0

        ' A version of "5.2.10" becomes "5" & "002" & "010" = 5002010, so integer comparison
        ' follows version order. A Nothing version stays 0 and gets every insert; fewer than three
        ' parts or a non-numeric part throws before any SQL runs.
        If MXBusinessVersionFromProject IsNot Nothing Then
            Dim MajorMinorBuild As Integer() = (From Version As String In MXBusinessVersionFromProject.Split("."c) Select Integer.Parse(Version)).ToArray()

            MXBusinessVersion = CInt(String.Format("{0}{1:000}{2:000}", MajorMinorBuild(0), MajorMinorBuild(1), MajorMinorBuild(2)))
        End If

        If MXBusinessVersion < 5002010 Then
            Builder.Append("INSERT INTO [SECURED_FUNCTIONS_IN_ROLE] ([ID], [ROLE]) VALUES (734, N'STANDARD');")
            Builder.Append("INSERT INTO [SECURED_FUNCTIONS_IN_ROLE] ([ID], [ROLE]) VALUES (734, N'STANDARD');")
        End If

        If MXBusinessVersion < 5002013 Then
            Builder.Append("INSERT INTO [SECURED_FUNCTIONS_IN_ROLE] ([ID], [ROLE]) VALUES (735, N'STANDARD');")
        End If

        ' The thresholds are cumulative: a version below 5002010 also falls below 5002013 and
        ' 5003000, so it gets every insert.
        If MXBusinessVersion < 5003000 Then
            Builder.Append("INSERT INTO [SECURED_FUNCTIONS_IN_ROLE] ([ID], [ROLE]) VALUES (736, N'STANDARD');")
            Builder.Append("INSERT INTO [SECURED_FUNCTIONS_IN_ROLE] ([ID], [ROLE]) VALUES (737, N'STANDARD');")
        End If

        ' Nothing is sent when the version is at or above every threshold.
        If Builder.Length > 0 Then

            m_Logger.Debug("Executing SQL = " & Builder.ToString)
            Try
                Using _command As New SqlCommand(Builder.ToString, Conn, Trans)
                    _command.CommandTimeout = MXSettings.App_SQLCommandTimeout
                    _command.ExecuteNonQuery()
                End Using
            Catch ex As SqlException
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Lists user tables (xtype 'U') in name order on a fresh connection; the enum value is
    ''' formatted into the USE statement by name.
    ''' </summary>
    Private Shared Function GetUserDefinedTables(DatabaseName As DatabaseNamesEnum) As List(Of String)

        Dim Tables As New List(Of String)
        Dim ConnString As String = If(DatabaseName = DatabaseNamesEnum.ZALVIRIO, ConnectionStringDataDB, ConnectionStringCommDB)

        Using Conn As New SqlConnection(ConnString)
            Conn.Open()

            Using Comm As New SqlCommand(String.Format("USE {0}; SELECT name FROM sysobjects WHERE xtype='U' ORDER BY name", DatabaseName), Conn)
                Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout

                Using Reader As SqlDataReader = Comm.ExecuteReader
                    While Reader.Read
                        Tables.Add(Reader.GetString(0))
                    End While

                    Reader.Close()
                End Using
            End Using
        End Using

        Return Tables

    End Function

    ''' <summary>
    ''' OBJECTPROPERTY returns 1 or 0 for an existing table and NULL when object_id finds nothing,
    ''' which is turned into TableDoesNotExistException. If the reader yields no row the result
    ''' stays False.
    ''' </summary>
    Friend Shared Function DoesTableHaveIdentityColummn(Conn As SqlConnection, Trans As SqlTransaction, TableName As String) As Boolean

        Dim _result As Boolean

        Dim SQL As String = "SELECT OBJECTPROPERTY(object_id(@TableName), 'TableHasIdentity')"
        Using Comm As New SqlCommand(SQL, Conn, Trans)
            Comm.Parameters.AddWithValue("@TableName", TableName)
            Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
            Using Reader As SqlDataReader = Comm.ExecuteReader
                While Reader.Read
                    If Reader.Item(0) IsNot DBNull.Value Then
                        If CInt(Reader.Item(0)) = 0 Then
                            _result = False
                        Else
                            _result = True
                        End If
                    Else
                        Throw New TableDoesNotExistException(String.Format("Table {0} does not exist", TableName))
                    End If
                End While
                Reader.Close()
            End Using
        End Using

        Return _result

    End Function

#Region " PUBLIC METHODS "

    ''' <summary>
    ''' Revert the ZALVIRIO database to its default state and destroy the comms database
    ''' </summary>
    Public Shared Function ResetMXBusiness() As Boolean

        ' The data database is emptied and refilled in place before the comms database is dropped.
        RevertMSBTDBToDefaultState()

        ' The ZALVIRIO data is reverted in place, but the comms database is dropped outright.
        DeleteDatabase(ConnectionString_NoCatalog, STR_MXBCOMMS)

        Destroy()

        ' Failures come out as exceptions, so a caller only ever sees True.
        Return True

    End Function

    ''' <summary>
    ''' Destroy the ZALVIRIO and comms databases
    ''' </summary>
    Public Shared Function DeleteDatabases() As Boolean

        DeleteDatabase(ConnectionString_NoCatalog, STR_ZALVIRIO)
        DeleteDatabase(ConnectionString_NoCatalog, STR_MXBCOMMS)

        ' Both databases are dropped whether or not they existed; DeleteDatabase skips a missing
        ' one.
        Destroy()

        Return True

    End Function

    ''' <summary>
    ''' Deletes the given database on a given database connection string 
    ''' </summary>
    Public Shared Function DeleteDatabase(ConnString As String, DBName As String) As Boolean

        m_Logger.Debug("Deleting database " & DBName)

        'first unload the db connection
        Using Conn As New SqlConnection(ConnString)
            ' SMO drives the server through this connection; Databases(DBName) gives Nothing when
            ' the database doesn't exist, and then nothing is dropped.
            Dim sc As New ServerConnection(Conn)
            Dim server As New Server(sc)
            Dim db = server.Databases(DBName)

            If db IsNot Nothing Then

                ' Drop fails while other sessions use the database, so their processes are killed
                ' first.
                If db.ActiveConnections > 0 Then
                    m_Logger.Debug("Killing active connections to the database")
                    server.KillAllProcesses(DBName)

                    'Workaround to SQL Server 2008 R2 bug where the active process isn't unheld after KillAllProcesses
                    SqlConnection.ClearAllPools()
                End If

                db.Drop()
                m_Logger.Debug("Clearing SQL Server connection pool")
                ' Pooled connections may still point at the dropped database; clearing the pools
                ' stops them being reused.
                SqlConnection.ClearAllPools()
            End If

        End Using

        Return True

    End Function

    ''' <summary>
    ''' Purges all the entries from the ZALVIRIO Database and recreates the DBs defaults
    ''' </summary>
    Public Shared Function RevertMSBTDBToDefaultState() As Boolean

        m_Logger.Debug("Reverting ZALVIRIO Database to default state")
        Using Conn As New SqlConnection(ConnectionString_NoCatalog)
            Conn.Open()
            Using Trans As SqlTransaction = Conn.BeginTransaction("RevertMSBTDBToDefaultState")
                ' The connection string has no catalog, so the USE inside this query also moves
                ' the connection into ZALVIRIO for all later commands in the transaction.
                Dim Tables As List(Of String) = GetUserDefinedTables(Conn, STR_ZALVIRIO, Trans)

                Try
                    'Disable all the constraints on the tables
                    SetTableConstraints(Conn, Tables, False, Trans)

                    'Delete all the entries
                    For Each table As String In Tables
                        If Not IsTableProtected(table) Then
                            Dim SQL As String = String.Format("DELETE FROM [{0}]", table)
                            m_Logger.Trace("Executing query " & SQL)

                            Using Comm As New SqlCommand(SQL, Conn, Trans)
                                Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                                Dim Count As Integer = Comm.ExecuteNonQuery()
                                m_Logger.DebugFormat("Emptied {0}: {1}", table, Count)
                            End Using
                        Else
                            m_Logger.Debug(table & " will not be emptied")
                        End If
                    Next

                    'Reset the DBs counters - this may rely upon branch number being known - it is!
                    ProcessCommandsFromFileWithConnection(m_ZALVIRIO_ReseedFile, STR_ZALVIRIO, Conn, Trans)

                    'Enable all the constraints on the tables
                    SetTableConstraints(Conn, Tables, True, Trans)

                    'Put back the default data in the DB
                    ProcessCommandsFromFileWithConnection(m_ZALVIRIO_DefaultFile, STR_ZALVIRIO, Conn, Trans)

                    Trans.Commit()
                    Return True

                Catch ex As Exception
                    m_Logger.Error("Reverting to default errored!")
                    m_Logger.Error(ex)
                    RollBackTransaction(Trans, ex)
                End Try

            End Using
        End Using

    End Function

    ''' <summary>
    ''' Always ends in an exception: the rollback-success message when Rollback works, or the
    ''' unknown-state message when Rollback itself fails. Both keep the original exception as
    ''' InnerException.
    ''' </summary>
    Private Shared Sub RollBackTransaction(Trans As SqlTransaction, Ex As Exception)

        Try
            m_Logger.Debug("Rolling back transaction")

            Trans.Rollback()
            Throw New ApplicationException(String.Format(Translate.GetScreenText("Failed to delete the contents of the ZALVIRIO database. Error information below: {0}{0}{1}"), vbCrLf, Ex.Message), Ex)

        Catch ex2 As ApplicationException
            Throw
        Catch RollbackEx As Exception
            m_Logger.Error("Rollback errorerd!")
            m_Logger.Error(RollbackEx)
            Throw New ApplicationException(String.Format(Translate.GetScreenText("Failed to delete the contents of the ZALVIRIO database and Rollback also failed the database is now in an unknown state!  Error information below: {0}{0}{1}"), vbCrLf, Ex.Message), Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs inside the caller's transaction. Because of the USE prefix, the connection stays in
    ''' DBName afterwards.
    ''' </summary>
    Private Shared Function GetUserDefinedTables(Conn As SqlConnection, DBName As String, Trans As SqlTransaction) As List(Of String)

        Dim SQL As String = String.Format("USE {0} SELECT name FROM sysobjects WHERE xtype='U' ORDER BY name", DBName)
        Dim Command As New SqlCommand(SQL, Conn, Trans)

        Dim Tables As New List(Of String)

        m_Logger.Debug("Getting all user tables with SQL = " & SQL)

        Command.CommandTimeout = MXSettings.App_SQLCommandTimeout
        Using Reader As SqlDataReader = Command.ExecuteReader
            While Reader.Read
                Tables.Add(Reader.GetString(0))
            End While

            Reader.Close()
        End Using

        Return Tables

    End Function

    ''' <summary>
    ''' Applies to each listed table in turn, in the given transaction; one failing ALTER throws and
    ''' stops the rest. Re-enabling with CHECK CONSTRAINT ALL doesn't re-validate rows already in
    ''' the table.
    ''' </summary>
    Private Shared Function SetTableConstraints(Conn As SqlConnection, Tables As List(Of String), Enable As Boolean, Trans As SqlTransaction) As Boolean
        m_Logger.Debug("Setting table constraints to " & Enable)
        For Each Table As String In Tables
            Using Comm As New SqlCommand()

                Comm.Connection = Conn
                Comm.Transaction = Trans
                Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout

                If Enable Then
                    Comm.CommandText = String.Format("ALTER TABLE [{0}] CHECK CONSTRAINT ALL", Table)
                Else
                    Comm.CommandText = String.Format("ALTER TABLE [{0}] NOCHECK CONSTRAINT ALL", Table)
                End If

                m_Logger.Debug("Executing " & Comm.CommandText)

                Comm.ExecuteNonQuery()
            End Using
        Next
        Return True
    End Function

    ''' <summary>
    ''' Settings, scheduled tasks and metadata keep their rows when the database is reverted to
    ''' defaults.
    ''' </summary>
    Private Shared Function IsTableProtected(TableName As String) As Boolean
        Select Case TableName
            Case STR_MXSETTINGS, STR_SCHEDULED_TASKS, STR_METADATA : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Writes every row of a table in the data database to the debug log. Errors, such as a missing
    ''' table, are logged and not rethrown.
    ''' </summary>
    Public Shared Sub LogTable(TableName As String)

        Dim SQL As String = "SELECT * FROM " & TableName
        m_Logger.DebugFormat("Logging table data for {0} with SQL - {1}", TableName, SQL)

        Try
            Using Conn As New SqlConnection(ConnectionStringDataDB)

                Conn.Open()

                Using Comm As New SqlCommand(SQL, Conn)
                    Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout

                    Using Reader As DbDataReader = Comm.ExecuteReader(CommandBehavior.Default)
                        Dim Row As Integer = 0
                        While Reader.Read
                            Row += 1
                            m_Logger.Debug("Row " & Row)
                            LogRow(Reader, False)
                        End While
                        ' Row is still 0 when the reader returned nothing, so an empty table is
                        ' logged explicitly.
                        If Row = 0 Then
                            m_Logger.Debug("Table has no data")
                        End If
                    End Using

                End Using

            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Logs each column as "  name = value"; when ConsoleIt is set the same text also goes to the
    ''' console.
    ''' </summary>
    Private Shared Sub LogRow(Reader As IDataReader, ConsoleIt As Boolean)

        Dim Data As String
        For Col As Integer = 0 To Reader.FieldCount - 1
            Data = String.Format("  {0} = {1}", Reader.GetName(Col), Reader(Col))
            m_Logger.Debug(Data)
            If ConsoleIt Then
                Console.WriteLine(Data)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Because of Conditional("DEBUG"), calls are compiled only into callers built with DEBUG
    ''' defined; other builds leave them out.
    ''' </summary>
    <Diagnostics.Conditional("DEBUG")>
    Public Shared Sub PurgeTotals()

        m_Logger.Debug("Purging totals")

        Try
            Using Conn As New SqlConnection(ConnectionStringDataDB)

                Conn.Open()


                Dim ProcessorList As List(Of DataProcessorBase) = DataProcessorFactory.GetAllProcessors()

                ' Each processor's table is emptied in its own batch with no transaction, so a
                ' failure leaves earlier tables already purged and ends the loop.
                For Each Processor As DataProcessorBase In ProcessorList
                    Dim SQL As New System.Text.StringBuilder
                    ' Constraints are switched off around the delete so foreign keys don't block
                    ' it, then switched back on in the same batch.
                    SQL.AppendLine(String.Format("ALTER TABLE [{0}] NOCHECK CONSTRAINT ALL", Processor.TableName))
                    SQL.AppendLine("DELETE FROM " & Processor.TableName)
                    SQL.AppendLine(String.Format("ALTER TABLE [{0}] CHECK CONSTRAINT ALL", Processor.TableName))

                    Using Comm As New SqlCommand(SQL.ToString, Conn)
                        Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                        Comm.ExecuteNonQuery()
                    End Using
                Next

            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

#End Region

End Class
