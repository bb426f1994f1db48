Imports System.IO
Imports System.Data.Objects
Imports log4net

Partial Public Class SQLCEDatabaseFunctions

    ''' <summary>
    ''' Name of the communications database, as the other parts pass it to CompactDatabase.
    ''' </summary>
    Public Const MXBCOMMS As String = STR_MXBCOMMS

#Region "Alerts"

    ''' <summary>
    ''' Stores a new alert. A data file named by DataFileName, when it exists, is stored with it as
    ''' its BLOB. The alert gets its ID and date and is marked Committed.
    ''' </summary>
    Public Shared Sub AddAlert(ByVal Alert As MXAlert, ByRef DataFileName As String)
        Dim Record As New ALERT
        Record.DATE = Now
        Record.SOURCE = Alert.Source
        Record.TYPE = Alert.AlertType
        Record.MESSAGE = Alert.Message
        Record.ACTION = Alert.ActionType
        Record.JOB_ID = Alert.JobID
        If Not String.IsNullOrEmpty(DataFileName) AndAlso File.Exists(DataFileName) Then Record.BLOB = File.ReadAllBytes(DataFileName)
        DB1Context.AddToALERTs(Record)
        DB1Context.SaveChanges()
        Alert.ID = Record.ID
        Alert.AlertDate = Record.DATE
        Alert.Committed = True
    End Sub

    ''' <summary>
    ''' All alerts, or only those not yet acknowledged, newest first.
    ''' </summary>
    Public Shared Function GetAlerts(ByVal UnacknowledgedOnly As Boolean) As List(Of MXAlert)
        Dim Alerts As New List(Of MXAlert)
        Using Conn As New System.Data.SqlClient.SqlConnection(ConnectionStringDataDB)
            Conn.Open()
            Using Comm As New System.Data.SqlClient.SqlCommand(If(UnacknowledgedOnly, MXAlert.SQL_UNACKNOWLEDGED, MXAlert.SQL), Conn)
                Comm.CommandTimeout = MXSettings.App_SQLCommandTimeout
                Using RDR As System.Data.SqlClient.SqlDataReader = Comm.ExecuteReader()
                    While RDR.Read
                        Alerts.Add(New MXAlert(RDR))
                    End While
                End Using
            End Using
        End Using
        Return Alerts
    End Function

    ''' <summary>
    ''' Writes the data stored with an alert to a new temporary file and returns its name, or
    ''' Nothing when the alert has no data. The caller deletes the file.
    ''' </summary>
    Public Shared Function GetAlertBLOB(ByVal ID As Long) As String
        Dim Data As Byte() = (From a In DB1Context.ALERTs Where a.ID = ID Select a.BLOB).FirstOrDefault
        If Data Is Nothing Then Return Nothing
        Dim Filename As String = Path.GetTempFileName
        File.WriteAllBytes(Filename, Data)
        Return Filename
    End Function

    Public Shared Function MarkAlertAsDisplayed(ByVal ID As Long) As Boolean
        Dim Record As ALERT = DB1Context.ALERTs.Where(Function(a) a.ID = ID).FirstOrDefault
        If Record Is Nothing Then Return False
        Record.DISPLAYED = 1
        DB1Context.SaveChanges()
        Return True
    End Function

    Public Shared Sub DeleteAlert(ByVal ID As Long)
        Dim Record As ALERT = DB1Context.ALERTs.Where(Function(a) a.ID = ID).FirstOrDefault
        If Record IsNot Nothing Then
            DB1Context.DeleteObject(Record)
            DB1Context.SaveChanges()
        End If
    End Sub

#End Region

#Region "Scales"

    ''' <summary>
    ''' The number of scales registered (checked against the licence's scale count).
    ''' </summary>
    Public Shared Function GetScaleCount() As Integer
        Return DB1Context.SCALEs.Count()
    End Function

    ''' <summary>
    ''' Copies the serial number of every scale into its machine record.
    ''' </summary>
    Public Shared Sub SynchroniseSerialNumbers()
        For Each ScaleRecord As SCALE In DB1Context.SCALEs.Where(Function(s) s.SERIAL_NUMBER IsNot Nothing).ToList
            SetScaleSerialNumber(ScaleRecord.SERIAL_NUMBER, ScaleRecord)
        Next
        DB1Context.SaveChanges()
    End Sub

    ''' <summary>
    ''' The client scales of a server's network.
    ''' </summary>
    Public Shared Function GetClientScalesForServer(ByVal NetworkID As Integer) As List(Of NetworkScale)
        Return GetNetworkScales(False, False).Where(Function(ns) ns.NetworkID = NetworkID AndAlso ns.ScaleUsage = NetworkScale.ScaleUsageEnum.Client).ToList
    End Function

    Public Shared Function GetNetworkScalesForStore(ByVal StoreID As Long) As List(Of NetworkScale)
        Return GetNetworkScales(False, False).Where(Function(ns) ns.StoreID = StoreID).ToList
    End Function

    ''' <summary>
    ''' Clears the time of the last send of every network of a store, so that the next send
    ''' sends all records again.
    ''' </summary>
    Public Shared Sub MarkAllNetworksInStoreForFullRefresh(ByVal StoreID As Long)
        For Each Network As NETWORK In DB1Context.NETWORKs.Where(Function(n) n.STORE.ID = StoreID).ToList
            Network.TIMESTAMP = Nothing
        Next
        DB1Context.SaveChanges()
    End Sub

    ''' <summary>
    ''' Moves (merges) the totals of one network onto another, table by table, through the totals
    ''' processors.
    ''' </summary>
    Public Shared Sub RemapNetworkTotalsToAnotherNetwork(ByVal FromNetworkID As Integer, ByVal ToNetworkID As Integer, ByRef IMDb As MXDatabase, ByVal SaveChanges As Boolean)
        m_Logger.DebugFormat("Remapping totals of network {0} to network {1}", FromNetworkID, ToNetworkID)
        For Each Processor As DataProcessorBase In DataProcessorFactory.GetAllProcessors
            Processor.Init(IMDb)
            Processor.MergeRecords(FromNetworkID, Processor.AddOrUpdateNetwork(ToNetworkID))
        Next
        If SaveChanges Then DB1Context.SaveChanges()
    End Sub

    ''' <summary>
    ''' The service port the other scales of this scale type use, or 0 when none has one.
    ''' </summary>
    Public Shared Function GetServicePortNumber(ByVal ScaleType As String) As Integer
        Return (From s In DB1Context.SCALEs Where s.NETWORK.SCALE_TYPE = ScaleType AndAlso s.SERVICE_PORT <> 0 Select s.SERVICE_PORT).FirstOrDefault
    End Function

    Public Shared Function GetRemotePortNumber(ByVal ScaleType As String) As Integer
        Return (From s In DB1Context.SCALEs Where s.NETWORK.SCALE_TYPE = ScaleType AndAlso s.REMOTE_PORT <> 0 Select s.REMOTE_PORT).FirstOrDefault
    End Function

    Public Shared Function GetTransactionPortNumber(ByVal ScaleType As String) As Integer
        Return (From s In DB1Context.SCALEs Where s.NETWORK.SCALE_TYPE = ScaleType AndAlso s.TRANSACTION_PORT <> 0 Select s.TRANSACTION_PORT).FirstOrDefault
    End Function

#End Region

End Class
