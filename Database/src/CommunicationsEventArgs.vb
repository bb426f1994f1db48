Option Strict On
Option Explicit On


Public Class CommunicationsEventArgs
    Inherits EventArgs

#Region "Properties"

    ''' <summary>
    ''' The list starts empty so the single-scale constructor can Add to it. The list constructor
    ''' stores the caller's list itself, so later changes to that list show here.
    ''' </summary>
    Public Property NetworkScales As New List(Of NetworkScale)


    Public Enum CommunicationTypeEnum
        RebootWarm
        RebootCold
        RebootFactory
        DeleteItemFile
        GetSystemLogs
        DetectScale
        SetDateAndTime
        GetAssetDetails
        Send
        SendChanges
        CollectTotals
        ReprocessTotals
        Recieve
        CollectEventLogs
        ReloadPrice
        UpgradeFirmware
        UpgradeApplication
        UpgradeOperatingSystem
        Collection_RequestTotalsSync

    End Enum


    ''' <summary>
    ''' The parameterless constructor leaves this at RebootWarm, the first member.
    ''' </summary>
    Public Property CommunicationType() As CommunicationTypeEnum


    Public Property SuccessfulCommunications As Boolean = False

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Instantiates a new instance of the CommunicationsEventArgs
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Instantiates a new instance of the CommunicationsEventArgs
    ''' </summary>
    ''' <param name="NetworkScales">NetworkScales to send/receive items to</param>
    Public Sub New(ByVal NetworkScales As List(Of NetworkScale), ByVal CommunicationType As CommunicationTypeEnum)
        Me.NetworkScales = NetworkScales
        Me.CommunicationType = CommunicationType
    End Sub

    ''' <summary>
    ''' Instantiates a new instance of the CommunicationsEventArgs
    ''' </summary>
    ''' <param name="NS">NetworkScale to send/receive items to</param>
    Public Sub New(ByVal NS As NetworkScale, ByVal CommunicationType As CommunicationTypeEnum)
        NetworkScales.Add(NS)
        Me.CommunicationType = CommunicationType
    End Sub

    ''' <summary>
    ''' Creates an New CommsArgs
    ''' </summary>
    ''' <param name="CommunicationType">Type of communication to perform</param>
    Public Sub New(ByVal CommunicationType As CommunicationTypeEnum)
        Me.CommunicationType = CommunicationType
    End Sub

#End Region

End Class
