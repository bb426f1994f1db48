' Keeps the NETWORK and SCALE tables of the shared DB1Context in step with NetworkScale records
' reported for scales. AddOrUpdateNetworkScale is the main path. Inside one transaction it creates
' or updates the network row and finds the scale by serial number. It rejects a new scale whose
' address and port are already taken, then writes the scale row and fills any missing service,
' remote and transaction ports from per-type defaults. AugmentMissingPorts applies the same port
' defaults to every stored scale, and the remaining methods look up one scale row and change its
' serial number, address or MAC address, saving through the same context.
Imports System.Data.Objects
Imports System.Data.Objects.SqlClient
Imports GalleNix
Imports Database.FunctionExtenders
Imports System.ComponentModel
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System.Transactions

Partial Public Class SQLCEDatabaseFunctions

#Region "Scale Functions"

    ''' <summary>
    ''' Returns Added when a new SCALE row is attached to the network and Updated when a row matched
    ''' by serial number is changed; Failed is only the starting value, and errors surface as
    ''' exceptions. IsFromScan limits what a background scan may overwrite: an existing network's
    ''' collect-totals and enabled state, and the stored address.
    ''' </summary>
    Public Shared Function AddOrUpdateNetworkScale(ByVal NS As NetworkScale, ByVal IsFromScan As Boolean, ByRef IMDb As MXDatabase) As AddOrUpdateEnum
        Dim Result As AddOrUpdateEnum = AddOrUpdateEnum.Failed

        ' Reloads the NETWORK entities from the store, discarding values cached in the context, so
        ' the lookups below see the current enabled and collect-totals state.
        DB1Context.Refresh(RefreshMode.StoreWins, DB1Context.NETWORKs)
        Dim tran_options As New TransactionOptions
        tran_options.IsolationLevel = System.Transactions.IsolationLevel.ReadUncommitted
        ' Required joins an ambient transaction if one exists. Complete is reached only after
        ' SaveChanges succeeds, so a thrown DuplicateScaleAddressException or a failed save leaves
        ' the scope uncompleted and it rolls back on dispose.
        Using TS As New TransactionScope(TransactionScopeOption.Required, tran_options)
            'See if scale exists.

            Dim ExistingNetwork As NETWORK = DB1Context.NETWORKs.FirstOrDefault(Function(w) w.NETID = NS.NetworkID)
            'If client scale record then don't add the network (it is added already), if it exists then update it
            If NS.ScaleUsage <> NetworkScale.ScaleUsageEnum.Client Then
                ' A network seen for the first time takes every field from the incoming record,
                ' including collect-totals and enabled, whether or not it came from a scan.
                If ExistingNetwork Is Nothing Then
                    'Add scale network
                    ExistingNetwork = NETWORK.CreateNETWORK(NS.NetworkID)
                    ExistingNetwork.STORE = DB1Context.STOREs.FirstOrDefault(Function(w) w.ID = NS.StoreID)
                    ExistingNetwork.DESC = NS.NetworkDescripion
                    ExistingNetwork.SCALE_TYPE = NS.NetworkType
                    ExistingNetwork.SCALE_PHASE = NS.NetworkVersion
                    ExistingNetwork.COLLECT_TOTALS = NS.CollectTotals
                    ' EnableTotalising edits the parameters row in place, so it must run before
                    ' serialization for the totals flag to be stored.
                    If NS.NetworkParameters IsNot Nothing Then
                        EnableTotalising(NS.NetworkParameters, NS.NetworkType)
                        ExistingNetwork.NETWORK_PARAMETERS = GalleNix.Common.SerializeObject(NS.NetworkParameters)
                    End If

                    If NS.Enabled = True Then
                        ExistingNetwork.ENABLED = 1
                    Else
                        ExistingNetwork.ENABLED = 0
                    End If

                    ' The new network is only tracked here; it reaches the database at the
                    ' SaveChanges further down.
                    DB1Context.AddToNETWORKs(ExistingNetwork)
                Else
                    'Update existing scale record
                    ExistingNetwork.DESC = NS.NetworkDescripion
                    ExistingNetwork.SCALE_TYPE = NS.NetworkType
                    ExistingNetwork.SCALE_PHASE = NS.NetworkVersion

                    ' The network is moved to whatever store the record names on every update; if
                    ' no store matches, FirstOrDefault yields Nothing and that is assigned.
                    ExistingNetwork.STORE = DB1Context.STOREs.FirstOrDefault(Function(w) w.ID = NS.StoreID)

                    'For existing networks only (not first added) we override collect totals so it is not changed.
                    If IsFromScan = False Then
                        ExistingNetwork.COLLECT_TOTALS = NS.CollectTotals
                        ExistingNetwork.ENABLED = If(NS.Enabled = False, 0, 1)
                    End If
                End If
            End If

            ' Rows without a serial number are excluded from the match.
            Dim ExistingScale As SCALE = DB1Context.SCALEs.FirstOrDefault(Function(w) w.SERIAL_NUMBER = NS.SerialNumber And w.SERIAL_NUMBER IsNot Nothing)

            'If this is running in the foreground then user has plugged in a scale, make sure it hasn't moved.
            If ExistingScale IsNot Nothing Then
                ' The enabled flag is captured from the network the scale currently belongs to
                ' before HandleScaleReallocation runs; when that call returns True the value is
                ' copied onto the network named by the incoming record.
                Dim WasOnline As Integer
                WasOnline = ExistingScale.NETWORK.ENABLED
                If HandleScaleReallocation(NS, ExistingScale, IMDb) Then
                    ExistingNetwork.ENABLED = WasOnline
                End If
            Else
                'See if another scale is set to the same address. if so then raise duplicate ip
                Dim AnotherScale As Integer = DB1Context.SCALEs.Count(Function(w) w.IPAD = NS.ScaleAddress And w.PORT = NS.ScalePort)
                If AnotherScale > 0 Then
                    Throw New DuplicateScaleAddressException(String.Format("Detected scale Network ID: {0} PhysicalMID: {1} Serial: {2} is using a same address as an existing machine", NS.NetworkID, NS.PhysicalMachineID, NS.SerialNumber))
                End If
            End If

            If ExistingScale Is Nothing Then
                'New scale
                ExistingScale = SCALE.CreateSCALE(0, NS.NetworkID, NS.ScaleDescription, NS.ScaleAddress, NS.ScaleUsage, NS.Platform, NS.ScaleVersion, 0)
                If NS.MachineRecord IsNot Nothing Then
                    ExistingScale.MACHINE_RECORD = GalleNix.Common.SerializeObject(NS.MachineRecord)
                End If
                If NS.ScaleSettingsRecord IsNot Nothing Then
                    ExistingScale.SCALE_SETTINGS_RECORD = GalleNix.Common.SerializeObject(NS.ScaleSettingsRecord)
                End If
                ExistingScale.PORT = NS.ScalePort

                ExistingNetwork.SCALEs.Add(ExistingScale)
                Result = AddOrUpdateEnum.Added
            Else
                'Update existing scale record
                ExistingScale.DESC = NS.ScaleDescription
                ExistingScale.ISC = NS.ScaleUsage
                ExistingScale.PLATFORM = NS.Platform
                ExistingScale.VERSION = NS.ScaleVersion
                ' The stored machine and settings records are replaced only when the row has no
                ' serial number; otherwise the stored machine record is kept and just patched
                ' below.
                If ExistingScale.SERIAL_NUMBER Is Nothing Then
                    ExistingScale.MACHINE_RECORD = GalleNix.Common.SerializeObject(NS.MachineRecord)
                    If NS.ScaleSettingsRecord IsNot Nothing Then
                        ExistingScale.SCALE_SETTINGS_RECORD = GalleNix.Common.SerializeObject(NS.ScaleSettingsRecord)
                    End If
                End If
                'Configuration row
                Dim ConfigRow As IMDbDataRow = DirectCast(GalleNix.Common.DeserializeObject(ExistingScale.MACHINE_RECORD), IMDbDataRow)
                If ConfigRow IsNot Nothing Then
                    ConfigRow.SetColumnValue("MIDS", NS.PhysicalMachineID)
                    ConfigRow.SetColumnValue("SN", NS.SerialNumber)
                    ConfigRow.SetColumnValue("MAC", NS.MACAddress)
                    ExistingScale.MACHINE_RECORD = GalleNix.Common.SerializeObject(ConfigRow)
                End If


                If ExistingScale.ISC = 0 Then
                    'If scale is reassigned to server then if it was previously client then remove the client scale
                    For Each scl In DB1Context.SCALEs.Where(Function(w) w.NETID = ExistingScale.NETID And w.ISC = 2).ToList
                        m_Logger.Debug("Removing client scale " & scl.SERIAL_NUMBER)
                        DB1Context.DeleteObject(scl)
                    Next
                End If
                Result = AddOrUpdateEnum.Updated
            End If

            ' Identity, online flag and ping timestamp are written on both the add and update
            ' paths, so a matched scale always takes the reported values.
            ExistingScale.PHYSICAL_MID = NS.PhysicalMachineID
            ExistingScale.SERIAL_NUMBER = NS.SerialNumber
            ExistingScale.MAC_ADDRESS = NS.MACAddress
            ExistingScale.ONLINE = If(NS.Online = False, 0, 1)
            ' need to update ping timestamp regardless as last heard is tracking every data transfer to scale.
            ExistingScale.PING_TIMESTAMP = NS.PingTimeStamp
            ' only update address is not scanning or if the scale has changed address.
            If IsFromScan = False Or NS.IsAddressReallocated Then
                ExistingScale.IPAD = NS.ScaleAddress
                ExistingScale.PORT = NS.ScalePort
            End If

            'service/remote port added 15.1.3
            If NS.ServicePort <> 0 Then
                ExistingScale.SERVICE_PORT = NS.ServicePort
            Else
                If ExistingScale.SERVICE_PORT = 0 Then
                    ExistingScale.SERVICE_PORT = GetServicePortNumber(ExistingNetwork.SCALE_TYPE)
                End If
            End If

            If NS.RemotePort <> 0 Then
                ExistingScale.REMOTE_PORT = NS.RemotePort
            Else
                If ExistingScale.REMOTE_PORT = 0 Then
                    ExistingScale.REMOTE_PORT = GetRemotePortNumber(ExistingNetwork.SCALE_TYPE)
                End If
            End If

            'transaction listener added 15.1.3
            If NS.TransactionPort <> 0 Then
                ExistingScale.TRANSACTION_PORT = NS.TransactionPort
            Else
                If ExistingScale.TRANSACTION_PORT = 0 Then
                    ExistingScale.TRANSACTION_PORT = GetTransactionPortNumber(ExistingNetwork.SCALE_TYPE)
                End If
            End If

            DB1Context.SaveChanges()
            TS.Complete()
        End Using
        Return Result
    End Function


    ''' <summary>
    ''' To augment service/remote port to scale table
    ''' for the sake of backward compatibility
    ''' </summary>
    ''' <remarks>Added in v15.1.3</remarks>
    Public Shared Sub AugmentMissingPorts()
        ' Builds the type name by appending " SERIES" to PLATFORM, so PLATFORM "XM" gives "XM
        ' SERIES", and feeds it to the same default lookups used above. Only zero ports are
        ' replaced, and no SaveChanges is made here, so the edits stay pending in DB1Context until
        ' a later save.
        For Each ScaleRecord As SCALE In DB1Context.SCALEs
            If ScaleRecord.SERVICE_PORT = 0 Then
                ScaleRecord.SERVICE_PORT = GetServicePortNumber(ScaleRecord.PLATFORM & " SERIES")
            End If
            If ScaleRecord.REMOTE_PORT = 0 Then
                ScaleRecord.REMOTE_PORT = GetRemotePortNumber(ScaleRecord.PLATFORM & " SERIES")
            End If
            If ScaleRecord.TRANSACTION_PORT = 0 Then
                ScaleRecord.TRANSACTION_PORT = GetTransactionPortNumber(ScaleRecord.PLATFORM & " SERIES")
            End If
        Next
    End Sub

    Public Shared Function IsDuplicateSerialNumber(SerialNumber As String) As Boolean
        ' True when any stored scale has this serial number, whatever network it belongs to.
        Dim ExistingScale = DB1Context.SCALEs.FirstOrDefault(Function(w) w.SERIAL_NUMBER = SerialNumber)
        If ExistingScale Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sets the totalising column only when the license feature code is "41" or "47"; for any other
    ''' code the row is left untouched. The scale type is compared case-insensitively, and a type
    ''' outside the listed series leaves the row as it was.
    ''' </summary>
    Private Shared Sub EnableTotalising(ByRef ConfigurationRow As IMDbDataRow, ByVal ScaleType As String)
        If Not GlobalLicenseDetails.FeatureCode = "41" AndAlso Not GlobalLicenseDetails.FeatureCode = "47" Then
            Exit Sub
        End If
        m_Logger.Debug("Enabling totalising for scale")
        If ConfigurationRow IsNot Nothing Then
            Dim TotalisingColumn As IMDbColumn = Nothing
            Dim TotalisingEnabledValue As Object = Nothing
            Select Case ScaleType.ToUpperInvariant
                Case "IM SERIES", "M SERIES", "XS SERIES", "XSM SERIES"
                    TotalisingColumn = ConfigurationRow.GetColumn("RCTP")
                    ' The value is a Long 1, written through the column's ShortName below.
                    TotalisingEnabledValue = 1L
                Case "XM SERIES", "XT SERIES"
                    TotalisingColumn = ConfigurationRow.GetColumn("XM.GENERAL.TOTALISING")
                    TotalisingEnabledValue = 1L
            End Select

            If TotalisingColumn IsNot Nothing Then
                m_Logger.Debug("Enabling totals")
                ConfigurationRow.SetColumnValue(TotalisingColumn.ShortName, TotalisingEnabledValue)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Finds the scale by its current serial number and moves the new address, host port and
    ''' physical machine ID onto that row before SetScaleSerialNumber replaces the serial. Saves
    ''' directly through DB1Context without a TransactionScope.
    ''' </summary>
    Public Shared Sub ReplaceScale(ByVal NetworkScaleRecord As NetworkScale, ByVal NewSerialNumber As String, ByVal NewScaleAddress As String, ByVal NewScaleHostPort As Integer, NewPhysicalMID As Integer)
        m_Logger.DebugFormat("Updating existing scales serial number from {0} to {1}", NetworkScaleRecord.SerialNumber, NewSerialNumber)
        Dim ExistingScale As SCALE = DB1Context.SCALEs.FirstOrDefault(Function(w) w.SERIAL_NUMBER = NetworkScaleRecord.SerialNumber)
        ExistingScale.IPAD = NewScaleAddress
        ExistingScale.PORT = NewScaleHostPort
        ExistingScale.PHYSICAL_MID = NewPhysicalMID

        SetScaleSerialNumber(NewSerialNumber, ExistingScale)

        DB1Context.SaveChanges()
    End Sub

    Public Shared Sub UpdateScaleSerialNumber(ByVal NetworkScaleRecord As NetworkScale, ByVal NewSerialNumber As String)
        m_Logger.DebugFormat("Updating existing scales serial number from {0} to {1}", NetworkScaleRecord.SerialNumber, NewSerialNumber)
        ' Looked up by internal MID rather than by serial, so the row is found whatever serial it
        ' currently holds.
        Dim ExistingScale As SCALE = DB1Context.SCALEs.FirstOrDefault(Function(w) w.MID = NetworkScaleRecord.InternalMachineID)

        SetScaleSerialNumber(NewSerialNumber, ExistingScale)

        DB1Context.SaveChanges()
    End Sub

    Public Shared Sub UpdateMacAddress(ByVal NetworkScaleRecord As NetworkScale, ByVal NewMacAddress As String)
        m_Logger.DebugFormat("Updating existing scales mac address from {0} to {1}", NetworkScaleRecord.MACAddress, NewMacAddress)
        ' Matches on InternalMachineID as UpdateScaleSerialNumber does; only MAC_ADDRESS changes
        ' before the save.
        Dim ExistingScale As SCALE = DB1Context.SCALEs.FirstOrDefault(Function(w) w.MID = NetworkScaleRecord.InternalMachineID)
        ExistingScale.MAC_ADDRESS = NewMacAddress
        DB1Context.SaveChanges()
    End Sub

#End Region


End Class
