Imports GalleNix
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlConnectionStringBuilder
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.Common
Imports System.Data.Objects
Imports System.Transactions

Partial Public Class SQLCEDatabaseFunctions

    Private Shared Sub SetScaleSerialNumber(ByVal SerialNumber As String, ByRef ScaleRecord As SCALE)
        'Set a serial number onto an existing scale record

        If ScaleRecord Is Nothing Then Return

        'Set the serial number on the scale record
        ScaleRecord.SERIAL_NUMBER = SerialNumber

        If ScaleRecord.MACHINE_RECORD Is Nothing Then Return

        'Next that serial number on to the Machine Record
        Dim MachineRow As IMDbDataRow = GalleNix.Common.DeserializeObject(ScaleRecord.MACHINE_RECORD)
        If MachineRow Is Nothing Then Return

        'Find the first entry which can hold a serial number (will be S104 in netCS scales)
        Dim SerialRow As IMDbColumn = MachineRow.Columns.Where(Function(x) x.ColumnType = IMDbColumn.ColumnTypeEnum.String And x.IsWritable).FirstOrDefault

        If SerialRow IsNot Nothing Then
            'Store the serial number here
            SerialRow.Value = SerialNumber
            'Put the modified machine record back in the scale record
            ScaleRecord.MACHINE_RECORD = GalleNix.Common.SerializeObject(MachineRow)
        End If

    End Sub

    Public Shared Function ValidateSerialNumber(ScaleType As String, ScaleVersion As Integer, SerialNumber As String) As Boolean
        'Check that a serial number is logically valid to stop users from messing up the scales with garbage serial numbers. Not an absolute as we do not know all manufacturing dates but should be OK for most scales

        If ScaleType = "XM SERIES" OrElse ScaleType = "XT SERIES" Then
            'Eeeek. The XM range are all running pre 4K so we have to let those slide. Thankfully the only scale type started with XM in that otherwise perfect range of scale types. This does leave the door open for more people to overwrite serial numbers on the XM. (Requires the user do this by intent as there is typically no valid serial number on these scales)
            If ScaleVersion <= 4000 Then
                Return True
            End If
        End If

        If SerialNumber.Length <> 8 Then
            m_Logger.DebugFormat("Serial number {0} is an invalid length", SerialNumber)
            Return False
        End If

        If Not IsNumeric(SerialNumber) Then
            m_Logger.DebugFormat("Serial number {0} is not numeric", SerialNumber)
            Return False
        End If

        ' Layout is YYWWNNNN. For example, 23150042 gives year 23 (2023), week 15 and ID 42. The
        ' ID is never range checked.
        Dim Year As Integer = SerialNumber.Substring(0, 2)
        Dim Week As Integer = SerialNumber.Substring(2, 2)
        Dim ID As Integer = SerialNumber.Substring(4, 4)

        ' Any two-digit year from 00 up to the current year passes.
        If 2000 + Year > Now.Year Then
            'Assumption that no scales are manufacturing records for the year 2000 and before, and no scales are created past the current year.
            m_Logger.Error("Serial number year is in the future " & Year)
            Return False
        End If
        ' Week 53 is rejected.
        If Week < 1 Or Week > 52 Then
            m_Logger.Error("Serial number week id is invalid " & Week)
            Return False
        End If

        Return True

    End Function

    Public Shared Sub UpdateScaleMACAddress(NetworkScaleRecord As NetworkScale, NewMACAddress As String)

        m_Logger.DebugFormat("Updating existing scales MAC Address from {0} to {1}", NetworkScaleRecord.MACAddress, NewMACAddress)

        Dim RealScale As SCALE = DB1Context.SCALEs.Where(Function(w) w.SERIAL_NUMBER = NetworkScaleRecord.SerialNumber).FirstOrDefault
        If RealScale IsNot Nothing Then
            RealScale.MAC_ADDRESS = NewMACAddress
        End If

        ' Runs even when no scale matched the serial number, so it also commits any other pending
        ' changes on the shared context.
        DB1Context.SaveChanges()

    End Sub

    Public Shared Function UpdateScaleConfiguration(NS As NetworkScale) As AddOrUpdateEnum
        'Does the leg work of adding new scales to networks and replacing the network programming on existing scales

        Dim Res As AddOrUpdateEnum = AddOrUpdateEnum.Failed

        ' StoreWins overwrites tracked NETWORK entities with the stored values. Unsaved edits made
        ' to those entities before this call are lost; only what NS carries is applied.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.NETWORKs)

        Dim tranOpts As TransactionOptions
        tranOpts = New TransactionOptions()
        tranOpts.IsolationLevel = System.Transactions.IsolationLevel.ReadUncommitted

        Using tcontext As New TransactionScope(TransactionScopeOption.Required, tranOpts)
            Dim RealNetwork As NETWORK = DB1Context.NETWORKs.Where(Function(w) w.NETID = NS.NetworkID).FirstOrDefault
            If RealNetwork IsNot Nothing Then
                'N.B. The network object will have already been updated
                If NS.NetworkParameters IsNot Nothing Then RealNetwork.NETWORK_PARAMETERS = GalleNix.Common.SerializeObject(NS.NetworkParameters)
                RealNetwork.SCALE_PHASE = NS.NetworkVersion
            End If
            ' Looks up by serial number first. The MID fallback matches on MID alone, not on
            ' network ID.
            Dim RealScale As SCALE = DB1Context.SCALEs.Where(Function(w) w.SERIAL_NUMBER = NS.SerialNumber).FirstOrDefault
            If RealScale Is Nothing Then
                'Try by MID
                RealScale = DB1Context.SCALEs.Where(Function(w) w.MID = NS.InternalMachineID).FirstOrDefault
            End If
            If RealScale IsNot Nothing Then
                ' A Nothing record leaves the stored column unchanged. PHYSICAL_MID is always
                ' overwritten.
                If NS.MachineRecord IsNot Nothing Then RealScale.MACHINE_RECORD = GalleNix.Common.SerializeObject(NS.MachineRecord)
                If NS.ScaleSettingsRecord IsNot Nothing Then RealScale.SCALE_SETTINGS_RECORD = GalleNix.Common.SerializeObject(NS.ScaleSettingsRecord)
                RealScale.PHYSICAL_MID = NS.PhysicalMachineID
            End If
            DB1Context.SaveChanges()
            tcontext.Complete()
            ' Returns Updated once the save commits, even when neither a network nor a scale
            ' matched. An exception leaves the scope without Complete, and the transaction rolls
            ' back.
            Res = AddOrUpdateEnum.Updated
        End Using

        Return Res

    End Function

    Public Shared Sub SetScaleIMDBColumnValues(NetworkID As Long, MachineID As Integer, ShortTableName As String, NewValues As Dictionary(Of String, Object))
        'Writes one or more values into a text defined configuration area

        m_Logger.DebugFormat("Updating values in {0} for scale with Network ID: {1} and Physical Machine ID: {2}", ShortTableName, NetworkID, MachineID)

        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.NETWORKs)

        'Get the scale record we are updating
        Dim NetworkScales As List(Of NetworkScale) = GetNetworkScales(False, False)
        ' Looks up the full unfiltered list by network ID and internal MID. GetNetworkScales reads
        ' on its own SqlConnection, so edits not yet saved in DB1Context are not reflected.
        Dim NetworkScaleRecord As NetworkScale = NetworkScales.Where(Function(w) w.NetworkID = NetworkID AndAlso w.InternalMachineID = MachineID).FirstOrDefault

        If NetworkScaleRecord IsNot Nothing Then

            m_Logger.DebugFormat("Scale record found. MID: {0} SERIAL: {1}", NetworkScaleRecord.InternalMachineID, NetworkScaleRecord.SerialNumber)

            'Network, Machine or Scale Settings record
            Dim IMDbRow As IMDbDataRow = Nothing

            Select Case ShortTableName
                Case "SYS"
                    IMDbRow = NetworkScaleRecord.NetworkParameters
                Case "MACH"
                    IMDbRow = NetworkScaleRecord.MachineRecord
                Case "SS"
                    IMDbRow = NetworkScaleRecord.ScaleSettingsRecord
                Case Else
                    ' Any table name other than SYS, MACH or SS returns without logging or
                    ' writing.
                    Return
            End Select

            If IMDbRow IsNot Nothing Then

                For Each KV As KeyValuePair(Of String, Object) In NewValues
                    m_Logger.TraceFormat("Setting {0} in {1} to a value of: {2}", KV.Key, ShortTableName, Convert.ToString(KV.Value))
                    IMDbRow.SetColumnValue(KV.Key, KV.Value)
                Next

                Select Case ShortTableName
                    Case "SYS"
                        NetworkScaleRecord.NetworkParameters = IMDbRow
                    Case "MACH"
                        NetworkScaleRecord.MachineRecord = IMDbRow
                    Case "SS"
                        NetworkScaleRecord.ScaleSettingsRecord = IMDbRow
                End Select

                ' Persists all three non-Nothing records, not just the edited one. SYS edits the
                ' NETWORK row shared by every scale on that network.
                SQLCEDatabaseFunctions.UpdateScaleConfiguration(NetworkScaleRecord)

            Else
                m_Logger.Debug("The configuration record is not programmed and cannot be updated")
            End If

        Else
            m_Logger.Debug("No scales found with a matching ID")
        End If

    End Sub

    Private Shared Function HandleScaleReallocation(NS As NetworkScale, ByRef ScaleRecord As SCALE, ByRef IMDb As MXDatabase) As Boolean

        'Handle moving of a scale to a different network
        Dim RemovedNetwork As Boolean = False

        ' When the network changes, ScaleRecord is set to Nothing, so the caller must create a new
        ' scale record. Returns True only when the old network was left empty and was deleted.
        If ScaleRecord.NETID <> NS.NetworkID Then
            'The network ID has changed for the scale. Delete it and re-create it rather than update it fully as we potentially have a new disk layout, change of port etc, more than we want to dig for

            'Target, we only want to change the NETWORK_PARAMETERS and MACHINE_RECORD, Not necessarily even that if possible
            'Also need to take note of re-synchronising any existing configuration database with the servers existing record (may be able to leave it alone if we consider how machines will realistically only be re-allocated at a customers site)
            'Need to make sure real and cached versions are in sync before we get lazy and do something stupid.
            'In theory a scale can move off a network and then off again before we revisit the NET door via the tablet with subsets of the scale/machine/SS files. We should not get into a position where we are messing up another machines configuration because an old configuration exists in program memory on the phones.

            m_Logger.DebugFormat("The network ID has been changed for a scale, the record will be deleted and re-created. Original values(NETID: {0}, MID: {1}, IP: {2}:{3}", ScaleRecord.NETID, ScaleRecord.MID, ScaleRecord.IPAD, ScaleRecord.PORT)
            m_Logger.DebugFormat("New values(NETID: {0}, MID: {1}, IP: {2}", NS.NetworkID, NS.InternalMachineID, NS.ScaleAddressWithPort)

            Dim NetworkRS As NETWORK = ScaleRecord.NETWORK
            'WHY DO BOTH OF THESE VARIABLES EXIST AND HAVE TO BE UPDATED STEP BY STEP?!?
            NetworkRS.SCALEs.Load()

            If ScaleRecord.ISC = 2 And NS.ScaleUsage = NetworkScale.ScaleUsageEnum.Server Then
                m_Logger.Debug("Client scale has been changed to a server")
                ' The bound is read once at loop start. Each pass deletes whatever is First, so
                ' this relies on DeleteObject taking the deleted scale out of NetworkRS.SCALEs;
                ' otherwise the same entity would be deleted again.
                For i = 0 To NetworkRS.SCALEs.Count - 1
                    DB1Context.DeleteObject(NetworkRS.SCALEs.First)
                Next
            Else
                DB1Context.DeleteObject(ScaleRecord)
            End If

            ' Zero only once the deletions above have emptied the collection. The old network's
            ' totals then move to the new network before the network row is deleted.
            If NetworkRS.SCALEs.Count = 0 Then
                m_Logger.Debug("The network now contains no more scales. Remapping its totals to network " & NS.NetworkID)
                RemapNetworkTotalsToAnotherNetwork(NetworkRS.NETID, NS.NetworkID, IMDb, True)
                DB1Context.DeleteObject(NetworkRS)
                RemovedNetwork = True
            End If

            'There is a slim chance that the delete action will reset the network total records on its own accord. In these situations we can expect an error to be generated elsewhere in terms of changes to an NT8 as an oddity and a relationship between a total record and preloaded network record on another attached tablet may cause the network record to be re-created by entity framework. This could potentially result in totals being directed to the network even after it was deleted by the tablet mapping its totals over to the new destination network
            'Experience has shown that the oddity is occurring - seems intermittent however...

            ScaleRecord = Nothing

        End If

        Return RemovedNetwork

    End Function

    Public Shared Function DeleteNetworkScale(NS As NetworkScale, ByRef IMDb As MXDatabase) As Boolean

        ' Deletion, remap and save share one transaction with a five-minute timeout. Any exception
        ' aborts all of it.
        Using tcontext As New TransactionScope(TransactionScopeOption.Required, New TimeSpan(0, 5, 0))
            Try
                DoDeleteNetworkScale(NS, IMDb, True)
            Catch ex As Exception
                Throw
            End Try
            DB1Context.SaveChanges()
            tcontext.Complete()
        End Using

        Return True

    End Function
    ''' <summary>
    ''' Only marks objects for deletion. SaveChanges is passed on to the totals remap; the caller
    ''' saves the deletions.
    ''' </summary>
    Private Shared Sub DoDeleteNetworkScale(NS As NetworkScale, IMDb As MXDatabase, SaveChanges As Boolean)
        'This will delete a network scale and the containing network if it is the only scale in that network.

        Select Case NS.ScaleUsage
            ' Standalone, server and peer scales take every scale on their network and the network
            ' itself with them. A client removes only its own row.
            Case NetworkScale.ScaleUsageEnum.StandAlone, NetworkScale.ScaleUsageEnum.Server, NetworkScale.ScaleUsageEnum.Peer

                'Handle deleting a server or peer scale from a network in which it is the only associated scale
                Dim ScaleRecordList As List(Of SCALE) = DB1Context.SCALEs.Where(Function(w) w.NETID = NS.NetworkID).ToList
                For Each RealScale As SCALE In ScaleRecordList
                    m_Logger.Trace("Deleting SCALE record with MID " & RealScale.MID)
                    DB1Context.DeleteObject(RealScale)
                Next

                Dim NetworkRecord As NETWORK = DB1Context.NETWORKs.Where(Function(w) w.NETID = NS.NetworkID).FirstOrDefault
                If NetworkRecord IsNot Nothing Then
                    'Remap the totals
                    RemapNetworkTotalsToAnotherNetwork(NetworkRecord.NETID, 0, IMDb, SaveChanges)
                    m_Logger.Trace("Deleting NETWORK record with NETID " & NetworkRecord.NETID)
                    DB1Context.DeleteObject(NetworkRecord)
                End If

            Case NetworkScale.ScaleUsageEnum.Client

                Dim RealScale As SCALE = DB1Context.SCALEs.Where(Function(w) w.NETID = NS.NetworkID And w.MID = NS.InternalMachineID).FirstOrDefault
                If RealScale IsNot Nothing Then
                    m_Logger.Trace("Deleting SCALE record with MID " & RealScale.MID)
                    DB1Context.DeleteObject(RealScale)
                End If

        End Select


    End Sub

    Public Shared Function GetNetworkScales(ServersOnly As Boolean, TotalsEnabled As Boolean, Optional EnabledOnly As Boolean = False, Optional ScannedOnly As Boolean = False) As List(Of NetworkScale)

        m_Logger.Debug("Getting NetworkScales")

        Dim RetVal As New List(Of NetworkScale)

        Dim SQL As String

        ' TotalsEnabled only has an effect when ServersOnly is set. Server queries drop client
        ' rows (ISC 2), and the totals variant also needs COLLECT_TOTALS and ENABLED to be
        ' nonzero. The inner join on STORE drops networks with no matching store.
        If ServersOnly And Not TotalsEnabled Then
            SQL = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, SCALE.MID, SCALE.[DESC] AS SCALE_DESC, SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID WHERE NETWORK.NETID <> 0 AND SCALE.ISC <> 2 ORDER BY SCALE.NETID, SCALE.MID, SCALE.ISC"
        ElseIf ServersOnly And TotalsEnabled Then
            SQL = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, SCALE.MID, SCALE.[DESC] AS SCALE_DESC, SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID WHERE NETWORK.NETID <> 0 AND SCALE.ISC <> 2 AND NETWORK.COLLECT_TOTALS <> 0 AND NETWORK.ENABLED <> 0 ORDER BY SCALE.NETID, SCALE.MID, SCALE.ISC"
        Else
            ' The full list is ordered by ISC before MID, unlike the server-only queries.
            SQL = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, SCALE.MID, SCALE.[DESC] AS SCALE_DESC, SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID WHERE NETWORK.NETID <> 0 ORDER BY SCALE.NETID, SCALE.ISC, SCALE.MID"
        End If

        m_Logger.Trace("SQL = " & SQL)

        Using cn As New SqlConnection(ConnectionStringDataDB)
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(SQL, cn)
                cmd.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using dr As DbDataReader = cmd.ExecuteReader(CommandBehavior.Default)
                    While dr.Read

                        Dim NS As New NetworkScale(dr)
                        ' EnabledOnly and ScannedOnly are applied in memory after each row is
                        ' read. A scale counts as scanned when its MACAddress or SerialNumber is
                        ' not Nothing.
                        Dim EnabledState As Boolean = Not (EnabledOnly And NS.Enabled = False)

                        If (EnabledState And (Not ScannedOnly OrElse NS.MACAddress IsNot Nothing OrElse NS.SerialNumber IsNot Nothing)) Then
                            RetVal.Add(NS)
                        End If

                    End While
                End Using
            End Using
        End Using

        Return RetVal

    End Function
End Class
