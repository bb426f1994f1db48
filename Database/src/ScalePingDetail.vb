''' <summary>
''' Holds what is known about one networked scale: identity, network settings and role, plus three
''' related IMDb records. ScaleAddressWithPort joins IPAddress and HostPort with a colon, so an
''' IPAddress of "A" and a HostPort of 3001 give "A:3001".
''' </summary>
Public Class ScalePingDetail
    Property ScaleType As String
    Property ScaleProtocolVersion As String
    Property SerialNumber As String
    Property IPAddress As String
    Property HostPort As Integer
    Property HostName As String
    Property ShortMachineID As Integer
    Property Role As NetworkScale.ScaleUsageEnum
    Property DHCP As Boolean
    Property Platform As String
    Property ModelNumber As String
    Property MachineRecord As IMDbDataRow
    Property NetworkParametersRecord As IMDbDataRow
    Property ScaleSettingsRecord As IMDbDataRow
    Property Online As Boolean
    Property MACAddress As String
    Property Version As String
    Property MachineID As String

    Public ReadOnly Property ScaleAddressWithPort As String
        Get
            Return String.Format("{0}:{1}", IPAddress, CStr(HostPort))
        End Get
    End Property

End Class
