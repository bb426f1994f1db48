Imports System.Data.Objects
Imports System.Data.SqlServerCe
Imports GalleNix.Common
Imports GalleNix
Imports System.Data.Objects.SqlClient
Imports log4net
Partial Class SQLCEDatabaseFunctions

#Region "Fields"

    ''' <summary>
    ''' Reference to the <see cref="ILog"/> logger object for this class
    ''' </summary>

#End Region
#Region "Scale Configuration from Defaults"
    ''' <summary>
    ''' Sets a default record from the network scale
    ''' </summary>
    ''' <param name="DefaultsTable"></param>
    ''' <param name="Scale"></param>
    ''' <remarks>This overwrites the record completely</remarks>
    Public Shared Sub SetDefaultConfigurationFromScale(DefaultsTable As MXTable, Scale As NetworkScale)
        If DefaultsTable Is Nothing Then Exit Sub
        m_Logger.DebugFormat("Setting defaults in table {0} for Network: {1} Machine: {2}", DefaultsTable.ShortName, Scale.NetworkID, Scale.InternalMachineID)
        ' Get Or create the default record
        Dim DefaultRecord = GetOrCreateDefaultRecord(DefaultsTable)

        ' Select the record for the scale based on the table name
        Select Case DefaultsTable.ShortName
            ' Table names other than the three handled here copy and save nothing.
            Case "SYSDEFAULTS"
                ' Find the scale settings
                Dim NetParamsRecord = Scale.NetworkParameters
                ' Without network parameters nothing is copied and AddUpdateDefaultRecord is not
                ' called.
                If NetParamsRecord Is Nothing Then Exit Sub

                ' Only columns that are not InternalUseOnly are copied, matched by ShortName
                ' against TableColumnName. A column missing on either side keeps its current
                ' default value.
                For Each Column As MXColumn In DefaultsTable.Columns
                    If Column.InternalUseOnly = False Then
                        Dim ScaleColumn = NetParamsRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        Dim DefaultColumn = DefaultRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        ' Only if both exist
                        If ScaleColumn Is Nothing = False And DefaultColumn Is Nothing = False Then
                            ' Set the value
                            DefaultColumn.Value = ScaleColumn.Value
                            m_Logger.TraceFormat("    Set default {0} - to {1}", Column.ShortName, ScaleColumn.Value)
                        End If

                    End If
                Next
                AddUpdateDefaultRecord(DefaultsTable.ShortName, DefaultRecord)
            Case "MACHDEFAULTS"
                ' Find the scale settings
                Dim MachRecord = Scale.MachineRecord
                ' Without a machine record nothing is copied and AddUpdateDefaultRecord is not
                ' called.
                If MachRecord Is Nothing Then Exit Sub

                For Each Column As MXColumn In DefaultsTable.Columns
                    If Column.InternalUseOnly = False Then
                        Dim ScaleColumn = MachRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        Dim DefaultColumn = DefaultRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        ' Only if both exist
                        If ScaleColumn Is Nothing = False And DefaultColumn Is Nothing = False Then
                            ' Set the value
                            DefaultColumn.Value = ScaleColumn.Value
                            m_Logger.TraceFormat("    Set default {0} - to {1}", Column.ShortName, ScaleColumn.Value)
                        End If
                    End If
                Next
                AddUpdateDefaultRecord(DefaultsTable.ShortName, DefaultRecord)
            Case "SSDEFAULTS"
                ' Find the scale settings
                Dim ScaleRecord = Scale.ScaleSettingsRecord
                ' Without a scale settings record nothing is copied and AddUpdateDefaultRecord is
                ' not called.
                If ScaleRecord Is Nothing Then Exit Sub

                For Each Column As MXColumn In DefaultsTable.Columns
                    If Column.InternalUseOnly = False Then
                        Dim ScaleColumn = ScaleRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        Dim DefaultColumn = DefaultRecord.Columns.Where(Function(x) x.ShortName = Column.ShortName).FirstOrDefault
                        ' Only if both exist
                        If ScaleColumn Is Nothing = False And DefaultColumn Is Nothing = False Then
                            ' Set the value
                            DefaultColumn.Value = ScaleColumn.Value
                            m_Logger.TraceFormat("    Set default {0} - to {1}", Column.ShortName, ScaleColumn.Value)
                        End If
                    End If
                Next
                AddUpdateDefaultRecord(DefaultsTable.ShortName, DefaultRecord)
        End Select

    End Sub

#End Region

#Region "Methods"

    Public Shared Function IsDefaultsSet(TableShortName As String) As Boolean             ' Try to find defaults from the proper table
        ' StoreWins reloads the cached rows from the database, so rows written through other
        ' contexts are seen.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.IMDB_DEFAULTS)
        Dim DefaultTable = (From w In DB1Context.IMDB_DEFAULTS Where w.TABLENAME = TableShortName).FirstOrDefault
        If DefaultTable Is Nothing = False Then
            Return True

        End If
        Return False
    End Function


    ''' <summary>
    ''' Delete all the records for a given scale and table name and machine
    ''' </summary>
    ''' <param name="TableShortName"></param>
    ''' <param name="MachineID"></param>
    ''' <param name="NetworkID"></param>
    ''' <remarks></remarks>
    Public Shared Sub DeleteRowsForIMDBTableInIMDB_RECORDS(TableShortName As String, MachineID As Integer, NetworkID As Integer)
        Select Case TableShortName
            ' Table names other than these leave IMDB_RECORDS untouched.
            Case "LPC", "PLUDATES" ' Setup these tables to use the sql database and not CSV for permanent storage.
                ' Clear existing from the db
                m_Logger.DebugFormat("Clearing all rows in IMDB_RECORDS for table {0} and MID = {1} and NETID = {2}", TableShortName, MachineID, NetworkID)

                Dim records As List(Of IMDB_RECORDS) = (From w In DB1Context.IMDB_RECORDS Where w.MID = MachineID And w.NETID = NetworkID And w.TABLE_NAME = TableShortName).ToList
                For Each row In records
                    DB1Context.DeleteObject(row)
                Next

                ' All the deletions are saved together in one call.
                DB1Context.SaveChanges()
        End Select
    End Sub

    ''' <summary>
    ''' Adds or updates a record in IMDB_RECORDS 
    ''' </summary>
    ''' <param name="IMDBTable"></param>
    ''' <param name="Row"></param>
    Public Shared Sub AddUpdateIMDB_RECORDS(IMDBTable As MXTable, Row As DataRow)
        ' Rows marked Deleted are skipped because their current values can no longer be read.
        If IMDBTable Is Nothing = False And Row Is Nothing = False AndAlso Row.RowState <> DataRowState.Deleted Then
            Select Case IMDBTable.ShortName
                Case "LPC", "PLUDATES" ' Setup these tables to use the sql database and not CSV for permanent storage.
                    Try


                        Dim MIDColumnName = IMDBTable.GetColumnLongName("MID")
                        Dim NETIDColumnName = IMDBTable.GetColumnLongName("_NETID")

                        Dim MID As Long
                        Dim ID As String = IMDBTable.GetRecordID(Row)
                        Dim NETID As Long

                        ' The two IDs are read differently. A MID that does not parse becomes 0
                        ' and is skipped below, while a NETID that is non-numeric or DBNull makes
                        ' CLng throw.
                        Long.TryParse(Row(MIDColumnName).ToString, MID)
                        NETID = CLng(Row(NETIDColumnName))

                        m_Logger.DebugFormat("Loading row from IMDB table {0} into SQL IMDB_RECORDS table for NetworkScale NETID= {1} and MID = {2}", IMDBTable.ShortName, MID, NETID)
                        ' A NETID or MID of zero, including a MID that did not parse, means the
                        ' row is not stored. Exit Select still runs the Finally block, so
                        ' SaveChanges is called anyway.
                        If NETID = 0 Or MID = 0 Then Exit Select
                        ' The row is stored as a serialized IMDbDataRow, which is the type
                        ' LoadIMDBTableFromSQLDatabase casts back to.
                        Dim DataRow = New IMDbDataRow(IMDBTable, Row)

                        ' Records are keyed by MID, NETID, TABLE_NAME and ROW_ID. If several
                        ' records share a key, only the first one is updated.
                        Dim Records = (From w In DB1Context.IMDB_RECORDS Where w.MID = MID And w.NETID = NETID And w.TABLE_NAME = IMDBTable.ShortName And w.ROW_ID = ID).FirstOrDefault
                        If Records Is Nothing Then
                            m_Logger.DebugFormat("Adding record with ID {0}", ID)
                            ' Create a new record
                            Records = IMDB_RECORDS.CreateIMDB_RECORDS(CInt(MID), CInt(NETID), IMDBTable.ShortName, ID, SerializeObject(DataRow))
                            DB1Context.AddToIMDB_RECORDS(Records)
                        Else
                            m_Logger.DebugFormat("Updating record with ID {0}", ID)
                            ' Update the record
                            Records.RECORD = SerializeObject(DataRow)
                        End If
                    Finally

                        ' There is no Catch, so this save runs even after an exception above. Any
                        ' pending context changes are written and the exception then propagates.
                        DB1Context.SaveChanges()
                    End Try
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Get Nth of char t in string s, for example, GetNth("01234560", "0", 2) will return 7. 
    ''' </summary>
    ''' <param name="s"></param>
    ''' <param name="t"></param>
    ''' <param name="n"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetNthIndex(s As String, t As Char, n As Integer) As Integer
        ' The count n is 1-based. For example, GetNthIndex("01234560", "0", 2) returns 7. The
        ' result is -1 when n is zero or less, or when t occurs fewer than n times.
        Dim count As Integer = 0
        For i As Integer = 0 To s.Length - 1
            If s(i) = t Then
                count += 1
                If count = n Then
                    Return i
                End If
            End If
        Next

        Return -1
    End Function
    ''' <summary>
    ''' Deletes a record from the IMDB_RECORDS table with the same MID/NETID/TABLENAME/ROWID
    ''' </summary>
    ''' <param name="IMDBTable"></param>
    ''' <param name="Row"></param>
    Public Shared Sub DeleteIMDB_RECORDRow(IMDBTable As MXTable, Row As DataRow)
        If IMDBTable Is Nothing = False And Row Is Nothing = False Then
            Select Case IMDBTable.ShortName
                Case "LPC", "PLUDATES" ' Setup these tables to use the sql database and not CSV for permanent storage.

                    Try


                        Dim MIDColumnName = IMDBTable.GetColumnLongName("MID")
                        Dim NETIDColumnName = IMDBTable.GetColumnLongName("_NETID")

                        Dim ID As String = IMDBTable.GetRecordID(Row)
                        ' Unlike the add path, both IDs use CLng here, so a non-numeric value
                        ' throws. There is also no zero check before the lookup.
                        Dim MID = CLng(Row(MIDColumnName))
                        Dim NETID = CLng(Row(NETIDColumnName))

                        ' Find this record
                        m_Logger.DebugFormat("Deleting row from IMDB_RECORD table {0} NETID = {1} and MID = {2} and RowID = {3}", IMDBTable.ShortName, MID, NETID, ID)

                        Dim Record = (From w In DB1Context.IMDB_RECORDS Where w.MID = MID And w.NETID = NETID And w.TABLE_NAME = IMDBTable.ShortName And w.ROW_ID = ID).FirstOrDefault
                        ' When no record matches, nothing is deleted, but SaveChanges in the
                        ' Finally block still runs.
                        If Record Is Nothing = False Then
                            DB1Context.DeleteObject(Record)
                        End If

                    Finally
                        DB1Context.SaveChanges()

                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads table from the SQL database IMDB_RECORDS
    ''' </summary>
    ''' <param name="IMDBTable"></param>
    Public Shared Sub LoadIMDBTableFromSQLDatabase(IMDBTable As MXTable)
        If IMDBTable Is Nothing = False Then
            Select Case IMDBTable.ShortName
                Case "LPC", "PLUDATES" ' Setup these tables to use the sql database and not CSV for permanent storage.
                    m_Logger.DebugFormat("Loading data from IMDB_RECORDS into table {0}", IMDBTable.ShortName)
                    ' The records are read for every MID and NETID, not for one scale. The table
                    ' is cleared only after this query has completed.
                    Dim RecordList = (From w In DB1Context.IMDB_RECORDS Where w.TABLE_NAME = IMDBTable.ShortName).ToList
                    IMDBTable.Clear()

                    For Each Record In RecordList
                        ' A stored record that is not an IMDbDataRow makes DirectCast throw. Rows
                        ' added before that point stay in the table.
                        Dim Row = DirectCast(DeserializeObject(Record.RECORD), IMDbDataRow)
                        ' To add the row to the table, call the Row's GetDataRow to create a DataRow (via the tables NewRow) and add that to the table
                        IMDBTable.Rows.Add(Row.GetDataRow(IMDBTable))
                    Next
            End Select
        End If
    End Sub

#Region "Reports"

    Public Shared Sub AddMixAndMatchDataToDB(ByRef IMDb As MXDatabase)
        ' The report tables are cleared only when an offers table exists. Otherwise their existing
        ' rows remain.
        If IMDb.GetOffersTable() IsNot Nothing Then
            ' This call runs before the save below and apart from it. A failure while adding the
            ' offer data leaves its effect in place.
            ClearReportTables()
            Using Context As New ZALVIRIOEntities(ConnectionStringDataDB_Entity)
                AddMMGTableToDB(IMDb, Context)
                AddMMTableToDB(IMDb, Context)
                ' The rows from both tables are saved in one call, and the context accepts its
                ' changes afterwards.
                Context.SaveChanges(SaveOptions.AcceptAllChangesAfterSave)
            End Using
        End If
    End Sub

#End Region


#End Region

End Class
