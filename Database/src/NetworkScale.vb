' Holds one scale on a scale network, joining a NETWORK row, its SCALE row and the STORE row into
' a single object that can be bound, serialized and rebuilt. The SQL constants all project the
' same column list, so any of them can feed the DbDataReader constructor, which maps each column
' to a field and marks the object as committed. Binary serialization goes through GetObjectData
' and the matching (info, context) constructor, which must agree on every key name. Property
' setters raise PropertyChanged so bound views refresh, and ClientScales reaches back to the
' database for the clients of this network.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Runtime.Serialization
Imports GalleNix
Imports log4net

''' <summary>
''' Implementing ISerializable alongside the attribute makes the formatter call GetObjectData and
''' the (info, context) constructor instead of copying fields itself, so a new field is persisted
''' only if it is added to both.
''' </summary>
<Serializable()> _
Public Class NetworkScale
    Implements INotifyPropertyChanged, ISerializable
    ''' <summary>
    ''' Writes each persisted field under a key equal to its field name; the key strings, including
    ''' the spelling m_NetworkDescripion, are what the deserializing constructor looks up, so
    ''' renaming one side alone makes that value unreadable from existing data.
    ''' </summary>
    Public Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
        info.AddValue("m_NetworkID", m_NetworkID, GetType(Integer))
        info.AddValue("m_NetworkDescripion", m_NetworkDescripion, GetType(String))
        info.AddValue("m_NetworkType", m_NetworkType, GetType(String))
        info.AddValue("m_NetworkVersion", m_NetworkVersion, GetType(String))
        info.AddValue("m_InternalMachineID", m_InternalMachineID, GetType(Integer))

        info.AddValue("m_ScaleDescription", m_ScaleDescription, GetType(String))
        info.AddValue("m_ScaleAddress", m_ScaleAddress, GetType(String))
        info.AddValue("m_ScalePort", m_ScalePort, GetType(Integer))
        info.AddValue("m_ScaleUsage", m_ScaleUsage, GetType(ScaleUsageEnum))
        info.AddValue("m_ScaleStatus", m_ScaleStatus, GetType(ScaleStatusEnum))


        ' The three row objects are stored with their declared type IMDbDataRow; a Nothing row is
        ' written as a null entry and comes back as Nothing.
        info.AddValue("m_NetworkParameters", m_NetworkParameters, GetType(IMDbDataRow))
        info.AddValue("m_MachineRecord", m_MachineRecord, GetType(IMDbDataRow))
        info.AddValue("m_ScaleSettingsRecord", m_ScaleSettingsRecord, GetType(IMDbDataRow))
        info.AddValue("m_CollectTotals", m_CollectTotals, GetType(Boolean))
        info.AddValue("m_MACAddress", m_MACAddress, GetType(String))
        info.AddValue("m_Enabled", m_Enabled, GetType(Boolean))
        info.AddValue("m_Online", m_Online, GetType(Boolean))
        info.AddValue("m_PingTimeStamp", m_PingTimeStamp, GetType(DateTime))
        info.AddValue("m_Platform", m_Platform, GetType(String))
        info.AddValue("m_TimeStamp", m_TimeStamp, GetType(DateTime))
        info.AddValue("m_SerialNumber", m_SerialNumber, GetType(String))
        info.AddValue("m_PhysicalMachineID", m_PhysicalMachineID, GetType(Integer))
        info.AddValue("m_DisabledByDetect", m_DisabledByDetect, GetType(Boolean))
        info.AddValue("m_ServicePort", m_ServicePort, GetType(Integer))
        info.AddValue("m_RemotePort", m_RemotePort, GetType(Integer))
        info.AddValue("m_TransactionPort", m_TransactionPort, GetType(Integer))
        info.AddValue("m_ScaleVersion", m_ScaleVersion, GetType(String))
        info.AddValue("m_StoreID", m_StoreID, GetType(Long))
        info.AddValue("m_BandID", m_BandID, GetType(Long))
    End Sub

    ''' <summary>
    ''' Values are implicit ordinals starting at 0, which is how the integer SCALE.ISC column maps
    ''' onto them: 0 is StandAlone, 1 Server, 2 Client, and so on up to 9 for Mismatch.
    ''' </summary>
    Public Enum ScaleUsageEnum
        StandAlone
        Server
        Client
        Peer
        ECR
        Mobile
        Print_Only
        Reporting_Print
        Reporting_Print_Aux
        Mismatch
    End Enum

    ''' <summary>
    ''' Online is ordinal 0, so a freshly created object or one with an unset field reports Online
    ''' by default.
    ''' </summary>
    Public Enum ScaleStatusEnum
        Online
        Offline
    End Enum

#Region "Database Query"
    ''' <summary>
    ''' One log4net logger shared by every instance of the class.
    ''' </summary>
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(NetworkScale))

    ''' <summary>
    ''' Returns every scale on every network except network 0. The INNER JOIN to STORE drops any
    ''' network whose STORE_ID has no STORE row. Ordering by NETID then ISC puts, inside each
    ''' network, StandAlone (0) before Server (1) before Client (2) rows.
    ''' </summary>
    Public Const SQL As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                 "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                 "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                 "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                 "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                 "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                 "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                 "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                 "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                 "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                 "WHERE NETWORK.NETID <> 0 " & _
                                 "ORDER BY SCALE.NETID, SCALE.ISC, SCALE.MID"

    ''' <summary>
    ''' Same projection as SQL, but ISC &lt;&gt; 2 leaves out Client scales, and rows are ordered by
    ''' MID before ISC within each network.
    ''' </summary>
    Public Const ServerScalesSQL As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                             "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                             "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                             "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                             "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                             "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                             "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                             "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                             "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                             "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                             "WHERE NETWORK.NETID <> 0 AND SCALE.ISC <> 2 " & _
                                             "ORDER BY SCALE.NETID, SCALE.MID, SCALE.ISC"

    ''' <summary>
    ''' Narrows ServerScalesSQL to networks whose COLLECT_TOTALS and ENABLED columns are both
    ''' non-zero, so only enabled, totals-collecting networks without their client scales are
    ''' returned.
    ''' </summary>
    Public Const ServerScalesTotalsEnabledSQL As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                                          "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                                          "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                                          "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                                          "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                                          "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                                          "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                                          "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                                          "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                                          "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                                          "WHERE NETWORK.NETID <> 0 AND SCALE.ISC <> 2 AND NETWORK.COLLECT_TOTALS <> 0 AND NETWORK.ENABLED <> 0 " & _
                                                          "ORDER BY SCALE.NETID, SCALE.MID, SCALE.ISC"

    ''' <summary>
    ''' Selects only Client scales (ISC = 2). The text holds the token [NETID] where a network id
    ''' belongs, so it has to be replaced with a real id before the query selects a single network.
    ''' </summary>
    Public Const ClientScalesSQLForNetwork As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                                       "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                                       "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                                       "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                                       "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                                       "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                                       "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                                       "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                                       "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                                       "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                                       "WHERE NETWORK.NETID = [NETID] AND SCALE.ISC = 2 " & _
                                                       "ORDER BY SCALE.NETID, SCALE.MID"


    ''' <summary>
    ''' Holds two tokens, [NETID] and [PHYSICAL_MID], that must both be replaced with values.
    ''' Several rows can come back if more than one SCALE row on the network shares that
    ''' PHYSICAL_MID, ordered by MID.
    ''' </summary>
    Public Const ScaleByNetworkIDQAndPhysicalMIDNumberSQL As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                                                       "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                                                       "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                                                       "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                                                       "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                                                       "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                                                       "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                                                       "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                                                       "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                                                       "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                                                       "WHERE NETWORK.NETID = [NETID] AND SCALE.PHYSICAL_MID = [PHYSICAL_MID] " & _
                                                                       "ORDER BY SCALE.NETID, SCALE.MID"

    ''' <summary>
    ''' Same as SQL but filtered to one store through the [STORE_ID] token, which needs replacing
    ''' with a store id before the query is run.
    ''' </summary>
    Public Const ServerScalesForStore As String = "SELECT NETWORK.NETID, NETWORK.[DESC], NETWORK.SCALE_TYPE, " & _
                                                  "NETWORK.SCALE_PHASE, NETWORK.NETWORK_PARAMETERS, NETWORK.COLLECT_TOTALS, " & _
                                                  "NETWORK.ENABLED, NETWORK.TIMESTAMP, NETWORK.DISABLED_BY_DETECT, NETWORK.STORE_ID, " & _
                                                  "SCALE.MID, SCALE.[DESC] AS SCALE_DESC, " & _
                                                  "SCALE.IPAD, SCALE.ISC, SCALE.PORT, SCALE.MACHINE_RECORD, SCALE.MAC_ADDRESS, " & _
                                                  "SCALE.PLATFORM, SCALE.SCALE_SETTINGS_RECORD, " & _
                                                  "SCALE.SERIAL_NUMBER, SCALE.PHYSICAL_MID, SCALE.SERVICE_PORT, SCALE.REMOTE_PORT, SCALE.TRANSACTION_PORT, " & _
                                                  "SCALE.VERSION, STORE.BAND, SCALE.ONLINE, SCALE.PING_TIMESTAMP " & _
                                                  "FROM NETWORK INNER JOIN SCALE ON NETWORK.NETID = SCALE.NETID " & _
                                                  "INNER JOIN STORE ON NETWORK.STORE_ID = dbo.STORE.ID " & _
                                                  "WHERE NETWORK.NETID <> 0 AND NETWORK.STORE_ID = [STORE_ID] " & _
                                                  "ORDER BY SCALE.NETID, SCALE.ISC, SCALE.MID"

#End Region

#Region "Constructors"



    ''' <summary>
    ''' Leaves every field at its default: Enabled True, Online False, Committed False, ScaleUsage
    ''' StandAlone and ScaleStatus Online, because both enums start at 0.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Rebuilds the object from the keys written by GetObjectData. GetValue returns Object, and
    ''' each assignment relies on VB converting it implicitly to the field's type. Field
    ''' initializers still run here, so m_Enabled starts as True before any key is read.
    ''' </summary>
    Public Sub New(info As SerializationInfo, context As StreamingContext)
        m_NetworkID = info.GetValue("m_NetworkID", GetType(Integer))
        m_NetworkDescripion = info.GetValue("m_NetworkDescripion", GetType(String))
        m_NetworkType = info.GetValue("m_NetworkType", GetType(String))
        m_NetworkVersion = info.GetValue("m_NetworkVersion", GetType(String))
        m_InternalMachineID = info.GetValue("m_InternalMachineID", GetType(Integer))


        m_ScaleDescription = info.GetValue("m_ScaleDescription", GetType(String))
        m_ScaleAddress = info.GetValue("m_ScaleAddress", GetType(String))
        m_ScalePort = info.GetValue("m_ScalePort", GetType(Integer))
        m_ScaleUsage = info.GetValue("m_ScaleUsage", GetType(ScaleUsageEnum))
        m_ScaleStatus = info.GetValue("m_ScaleStatus", GetType(ScaleStatusEnum))
        ' Platform is read here, before errors start being ignored, so data without the m_Platform
        ' key fails to deserialize. It is read again further down.
        m_Platform = info.GetValue("m_Platform", GetType(String))

        ' From here to the end of the constructor an exception from any line is ignored and the
        ' next line runs. A key missing from older data therefore leaves its field at the default,
        ' so an absent m_Enabled leaves it True. Everything read above this line is mandatory,
        ' because GetValue throws when a key is absent.
        On Error Resume Next
        m_NetworkParameters = info.GetValue("m_NetworkParameters", GetType(IMDbDataRow))
        m_MachineRecord = info.GetValue("m_MachineRecord", GetType(IMDbDataRow))
        m_ScaleSettingsRecord = info.GetValue("m_ScaleSettingsRecord", GetType(IMDbDataRow))

        m_MACAddress = info.GetValue("m_MACAddress", GetType(String))
        m_CollectTotals = info.GetValue("m_CollectTotals", GetType(Boolean))
        m_Enabled = info.GetValue("m_Enabled", GetType(Boolean))
        m_Online = info.GetValue("m_Online", GetType(Boolean))
        m_PingTimeStamp = info.GetValue("m_PingTimeStamp", GetType(DateTime))
        m_Platform = info.GetValue("m_Platform", GetType(String))
        m_TimeStamp = info.GetValue("m_TimeStamp", GetType(DateTime))

        m_SerialNumber = info.GetValue("m_SerialNumber", GetType(String))
        m_PhysicalMachineID = info.GetValue("m_PhysicalMachineID", GetType(Integer))

        m_DisabledByDetect = info.GetValue("m_DisabledByDetect", GetType(Boolean))

        m_ServicePort = info.GetValue("m_ServicePort", GetType(Integer))
        m_RemotePort = info.GetValue("m_RemotePort", GetType(Integer))
        m_TransactionPort = info.GetValue("m_TransactionPort", GetType(Integer))
        m_ScaleVersion = info.GetValue("m_ScaleVersion", GetType(String))
        m_StoreID = info.GetValue("m_StoreID", GetType(Long))
        m_BandID = info.GetValue("m_BandID", GetType(Long))

    End Sub


    ''' <summary>
    ''' Expects a reader positioned on a row with the column names produced by the SQL constants of
    ''' this class; DESC is the network description, and the scale's own DESC arrives as SCALE_DESC
    ''' because the queries alias it to avoid the name clash.
    ''' </summary>
    Public Sub New(ByVal RDR As DbDataReader)
        ' Values assigned through properties raise PropertyChanged, but no handler can be attached
        ' yet while the constructor runs, so it has no visible effect here.
        NetworkID = RDR.Item("NETID")
        NetworkDescripion = RDR.Item("DESC")

        NetworkType = RDR.Item("SCALE_TYPE")
        NetworkVersion = RDR.Item("SCALE_PHASE")
        InternalMachineID = RDR.Item("MID")

        ScaleDescription = RDR.Item("SCALE_DESC")
        ScaleAddress = RDR.Item("IPAD")
        ScalePort = RDR.Item("PORT")

        ' ISC is an integer, converted to the enum by ordinal: ISC 2 becomes Client and ISC 1
        ' becomes Server. A number outside 0 to 9 is kept as an unnamed enum value rather than
        ' rejected.
        ScaleUsage = RDR.Item("ISC")

        ' Each nullable column is checked against DBNull before use; when it is null the field
        ' keeps its default, Nothing for the row objects and strings.
        If RDR.Item("NETWORK_PARAMETERS") IsNot System.DBNull.Value Then
            ' The column holds a serialized object that GalleNix.Common.DeserializeObject turns
            ' back into the value stored as an IMDbDataRow.
            NetworkParameters = GalleNix.Common.DeserializeObject(RDR.Item("NETWORK_PARAMETERS"))
        End If

        If RDR.Item("MACHINE_RECORD") IsNot System.DBNull.Value Then
            ' This and the next record are written straight to their fields, bypassing the setter
            ' and its notification.
            m_MachineRecord = GalleNix.Common.DeserializeObject(RDR.Item("MACHINE_RECORD"))
        End If

        If RDR.Item("SCALE_SETTINGS_RECORD") IsNot System.DBNull.Value Then
            m_ScaleSettingsRecord = GalleNix.Common.DeserializeObject(RDR.Item("SCALE_SETTINGS_RECORD"))
        End If

        If RDR.Item("MAC_ADDRESS") IsNot System.DBNull.Value Then
            m_MACAddress = RDR.Item("MAC_ADDRESS")
        End If

        ' A null TIMESTAMP leaves TimeStamp at DateTime.MinValue, the DateTime default.
        If RDR.Item("TIMESTAMP") IsNot System.DBNull.Value Then
            TimeStamp = RDR.Item("TIMESTAMP")
        End If


        ' These bit columns are not checked for DBNull, so they must hold values in every row the
        ' reader returns; the same holds for PLATFORM, DISABLED_BY_DETECT, the three port columns
        ' and VERSION further down.
        CollectTotals = RDR.Item("COLLECT_TOTALS")
        Enabled = RDR.Item("ENABLED")
        Online = RDR.Item("ONLINE")

        If RDR.Item("PING_TIMESTAMP") IsNot System.DBNull.Value Then
            PingTimeStamp = RDR.Item("PING_TIMESTAMP")
        End If

        Platform = RDR.Item("PLATFORM")

        If RDR.Item("SERIAL_NUMBER") IsNot System.DBNull.Value Then
            m_SerialNumber = RDR.Item("SERIAL_NUMBER")
        End If

        If RDR.Item("PHYSICAL_MID") IsNot System.DBNull.Value Then
            m_PhysicalMachineID = RDR.Item("PHYSICAL_MID")
        End If

        DisabledByDetect = RDR.Item("DISABLED_BY_DETECT")

        m_ServicePort = RDR.Item("SERVICE_PORT")
        m_RemotePort = RDR.Item("REMOTE_PORT")
        m_TransactionPort = RDR.Item("TRANSACTION_PORT")
        m_ScaleVersion = RDR.Item("VERSION")

        If RDR.Item("STORE_ID") IsNot System.DBNull.Value Then
            ' The ids pass through CInt before being stored in Long fields, so the column value
            ' has to fit in an Integer.
            m_StoreID = CInt(RDR.Item("STORE_ID"))
        End If

        If RDR.Item("BAND") IsNot System.DBNull.Value Then
            m_BandID = CInt(RDR.Item("BAND"))
        End If

        ' Status is set to Online for every row read from the database, independently of the
        ' ONLINE column, which only feeds the Online property above.
        ScaleStatus = ScaleStatusEnum.Online
        ' Marks the object as matching a stored database row; objects built any other way start
        ' with Committed False.
        Committed = True


    End Sub
#End Region

#Region "Properties"
    Private m_StoreID As Long

    Private m_NetworkID As Integer
    Private m_NetworkDescripion As String
    Private m_NetworkType As String

    Private m_NetworkVersion As String '= nnnnn, nn-nn, n.n.n

    Private m_InternalMachineID As Integer
    Private m_ScaleDescription As String
    Private m_ScaleAddress As String
    Private m_ScalePort As Integer
    Private m_ScaleUsage As ScaleUsageEnum
    Private m_ScaleStatus As ScaleStatusEnum

    Private m_MACAddress As String

    Private m_NetworkParameters As IMDbDataRow 'NetworkParameterRecord
    Private m_MachineRecord As IMDbDataRow 'LocalMachineRecord
    Private m_ScaleSettingsRecord As IMDbDataRow 'MachineRecord for machine on network


    Private m_CollectTotals As Boolean
    ''' <summary>
    ''' Enabled defaults to True, so a scale created with the parameterless constructor counts as
    ''' enabled until told otherwise.
    ''' </summary>
    Private m_Enabled As Boolean = True
    Private m_Online As Boolean = False
    Private m_PingTimeStamp As DateTime
    Private m_Platform As String
    Private m_TimeStamp As DateTime

    Private m_SerialNumber As String
    Private m_PhysicalMachineID As Integer

    Private m_DisabledByDetect As Boolean

    Private m_ServicePort As Integer
    Private m_RemotePort As Integer
    Private m_TransactionPort As Integer
    Private m_ScaleVersion As String

    Private m_BandID As Long

    ''' <summary>
    ''' Raised by every property setter in the class that calls NotifyPropertyChanged, with the
    ''' property's own name.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The name passed must match the public property name exactly, including NetworkDescripion, or
    ''' bound controls will not refresh that property.
    ''' </summary>
    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Combines network description, scale description and address: a network described as Deli, a
    ''' scale described as Counter, at address scale3 with port 5000, gives "Deli: Counter
    ''' (scale3:5000)".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("{0}: {1} ({2})", NetworkDescripion, ScaleDescription, ScaleAddressWithPort)
    End Function

    Private _Committed As Boolean
    ''' <summary>
    ''' A plain flag with no change notification; only the DbDataReader constructor sets it to True,
    ''' and it is not included in serialization, so a deserialized object has it False.
    ''' </summary>
    Public Property Committed() As Boolean
        Get
            Return _Committed
        End Get
        Set(value As Boolean)
            _Committed = value
        End Set
    End Property

    ''' <summary>
    ''' Each setter from here on stores the value and then raises PropertyChanged, even when the new
    ''' value equals the old one.
    ''' </summary>
    Public Property StoreID() As Long
        Get
            Return m_StoreID
        End Get
        Set(value As Long)
            m_StoreID = value
            NotifyPropertyChanged("StoreID")
        End Set
    End Property

    Public Property BandID() As Long
        Get
            Return m_BandID
        End Get
        Set(value As Long)
            m_BandID = value
            NotifyPropertyChanged("BandID")
        End Set
    End Property


    Public Property NetworkID() As Integer
        Get
            Return m_NetworkID
        End Get
        Set(ByVal Value As Integer)
            m_NetworkID = Value
            NotifyPropertyChanged("NetworkID")
        End Set
    End Property

    Public Property NetworkDescripion() As String
        Get
            Return m_NetworkDescripion
        End Get
        Set(ByVal Value As String)
            m_NetworkDescripion = Value
            NotifyPropertyChanged("NetworkDescripion")
        End Set
    End Property
    Public Property NetworkType() As String
        Get
            Return m_NetworkType
        End Get
        Set(ByVal Value As String)
            m_NetworkType = Value
            NotifyPropertyChanged("NetworkType")
        End Set
    End Property
    Public Property NetworkVersion() As String
        Get
            Return m_NetworkVersion
        End Get
        Set(ByVal Value As String)
            m_NetworkVersion = Value
            NotifyPropertyChanged("NetworkVersion")
        End Set
    End Property


    Public Property InternalMachineID() As Integer
        Get
            Return m_InternalMachineID
        End Get
        Set(ByVal Value As Integer)
            m_InternalMachineID = Value
            NotifyPropertyChanged("InternalMachineID")
        End Set
    End Property

    Public Property PhysicalMachineID() As Integer
        Get
            Return m_PhysicalMachineID
        End Get
        Set(ByVal Value As Integer)
            m_PhysicalMachineID = Value
            NotifyPropertyChanged("PhysicalMachineID")
        End Set
    End Property


    Public Property ScaleDescription() As String
        Get
            Return m_ScaleDescription
        End Get
        Set(ByVal Value As String)
            m_ScaleDescription = Value
            NotifyPropertyChanged("ScaleDescription")
        End Set
    End Property
    Public Property ScaleAddress() As String
        Get
            Return m_ScaleAddress
        End Get
        Set(ByVal Value As String)
            m_ScaleAddress = Value
            NotifyPropertyChanged("ScaleAddress")
        End Set
    End Property

    Public Property ScalePort As Integer
        Get
            Return m_ScalePort
        End Get
        Set(value As Integer)
            m_ScalePort = value
            NotifyPropertyChanged("ScalePort")
        End Set
    End Property

    ''' <summary>
    ''' Computed on every read from ScaleAddress and ScalePort, e.g. address scale3 and port 5000
    ''' give "scale3:5000"; it raises no change event of its own when either part changes.
    ''' </summary>
    Public ReadOnly Property ScaleAddressWithPort() As String
        Get
            Return String.Format("{0}:{1}", ScaleAddress, ScalePort)
        End Get
    End Property

    Public Property ScaleUsage() As ScaleUsageEnum
        Get
            Return m_ScaleUsage
        End Get
        Set(ByVal Value As ScaleUsageEnum)
            m_ScaleUsage = Value
            NotifyPropertyChanged("ScaleUsage")
        End Set
    End Property

    Public Property ScaleStatus() As ScaleStatusEnum
        Get
            Return m_ScaleStatus
        End Get
        Set(ByVal Value As ScaleStatusEnum)
            m_ScaleStatus = Value
            NotifyPropertyChanged("ScaleStatus")
        End Set
    End Property

    Public Property NetworkParameters() As IMDbDataRow 'NetworkParameterRecord
        Get
            Return m_NetworkParameters
        End Get
        Set(ByVal Value As IMDbDataRow)
            m_NetworkParameters = Value
            NotifyPropertyChanged("NetworkParameters")
        End Set
    End Property


    Public Property MachineRecord() As IMDbDataRow 'LocalMachineRecord
        Get
            Return m_MachineRecord
        End Get
        Set(ByVal Value As IMDbDataRow)
            m_MachineRecord = Value
            NotifyPropertyChanged("MachineRecord")
        End Set
    End Property


    Public Property ScaleSettingsRecord() As IMDbDataRow
        Get
            Return m_ScaleSettingsRecord
        End Get
        Set(ByVal Value As IMDbDataRow)
            m_ScaleSettingsRecord = Value
            NotifyPropertyChanged("ScaleSettingsRecord")
        End Set
    End Property

    Public Property CollectTotals() As Boolean
        Get
            Return m_CollectTotals
        End Get
        Set(ByVal Value As Boolean)
            m_CollectTotals = Value
            NotifyPropertyChanged("CollectTotals")
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return m_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
            NotifyPropertyChanged("Enabled")
        End Set
    End Property

    Public Property Online() As Boolean
        Get
            Return m_Online
        End Get
        Set(ByVal Value As Boolean)
            m_Online = Value

            NotifyPropertyChanged("Online")
        End Set
    End Property

    Public Property PingTimeStamp() As DateTime
        Get
            Return m_PingTimeStamp
        End Get
        Set(ByVal Value As DateTime)
            m_PingTimeStamp = Value

            NotifyPropertyChanged("PingTimeStamp")
        End Set
    End Property

    Public Property MACAddress() As String
        Get
            Return m_MACAddress
        End Get
        Set(ByVal Value As String)
            m_MACAddress = Value
            NotifyPropertyChanged("MACAddress")
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return m_SerialNumber
        End Get
        Set(ByVal value As String)
            m_SerialNumber = value

            NotifyPropertyChanged("SerialNumber")
        End Set
    End Property

    Public Property Platform() As String
        Get
            Return m_Platform
        End Get
        Set(ByVal Value As String)
            m_Platform = Value
            NotifyPropertyChanged("Platform")
        End Set
    End Property

    Public Property TimeStamp() As DateTime
        Get
            Return m_TimeStamp
        End Get
        Set(ByVal Value As DateTime)
            m_TimeStamp = Value
            NotifyPropertyChanged("TimeStamp")
        End Set
    End Property

    Public Property DisabledByDetect() As Boolean
        Get
            Return m_DisabledByDetect
        End Get
        Set(ByVal Value As Boolean)
            m_DisabledByDetect = Value
            NotifyPropertyChanged("DisabledByDetect")
        End Set
    End Property

    Public Property ServicePort As Integer
        Get
            Return m_ServicePort
        End Get
        Set(value As Integer)
            m_ServicePort = value
            NotifyPropertyChanged("ServicePort")
        End Set
    End Property

    Public Property RemotePort As Integer
        Get
            Return m_RemotePort
        End Get
        Set(value As Integer)
            m_RemotePort = value
            NotifyPropertyChanged("RemotePort")
        End Set
    End Property

    Public Property TransactionPort As Integer
        Get
            Return m_TransactionPort
        End Get
        Set(value As Integer)
            m_TransactionPort = value
            NotifyPropertyChanged("TransactionPort")
        End Set
    End Property

    Public Property ScaleVersion As String
        Get
            Return m_ScaleVersion
        End Get
        Set(value As String)
            m_ScaleVersion = value
            NotifyPropertyChanged("ScaleVersion")
        End Set
    End Property

    ''' <summary>
    ''' Each read calls SQLCEDatabaseFunctions.GetClientScalesForServer with this object's
    ''' NetworkID; no result is cached here, so every access repeats the call.
    ''' </summary>
    Public ReadOnly Property ClientScales As List(Of NetworkScale)
        Get
            Return SQLCEDatabaseFunctions.GetClientScalesForServer(NetworkID)
        End Get
    End Property

    ''' <summary>
    ''' This flag and the auto-properties below are not written by GetObjectData or set by either
    ''' constructor, so a deserialized or database-loaded object always has them False or Nothing.
    ''' </summary>
    Public Property IsFromScan As Boolean

    Public Property IsFromAdd As Boolean
    Public Property DetectedDetails As ScalePingDetail
    Public Property DetectedClientDetails As List(Of ScalePingDetail)

    Public Property IsAddressReallocated As Boolean

#End Region

End Class
