Imports System.Threading
Imports Asset_Scanner

''' <summary>A detected scale that MXBusiness does not support.</summary>
Public Class InvalidDetectedScale
    Public Property ScaleType As String
    Public Property Version As String
    Public Property Address As String
End Class

''' <summary>
''' Detects scales through Asset_Scanner's Scanner (a local broadcast, a ping sweep of an address range, or
''' one address) and sorts them into supported and unsupported scales.
''' </summary>
Public Class ScaleDetector

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(ScaleDetector))
    ''' <summary>
    ''' Scan waits at most one minute for the scanner to report the end of the scan.
    ''' </summary>
    Private Const SCAN_TIMEOUT_MS As Integer = 60000

    ''' <summary>
    ''' Holds the results of the last Scan and is emptied at its start. getScannedScales and
    ''' getInvalidScales return these lists themselves.
    ''' </summary>
    Private ReadOnly m_Scanned As New List(Of Asset)
    Private ReadOnly m_Invalid As New List(Of InvalidDetectedScale)

    ''' <summary>What StartScanningFromFirstRunWizard scans; WaitDialog is closed when the scan ends.</summary>
    Public Class ScanParameters
        ''' <summary>
        ''' StartScanningFromFirstRunWizard closes this dialog in Finally, even when the scan
        ''' throws.
        ''' </summary>
        Public WaitDialog As Form
        Public DetectionType As DialogDetectScales.DetectionTypeEnum
        Public StartIP As String
        Public EndIP As String
        Public onlyMatchingGlobalProject As Boolean
        Public includeUnsupported As Boolean
        Public includeClientScales As Boolean
    End Class

    ''' <summary>A detected scale in a tree: type, port, then these nodes.</summary>
    Public Class ScannedAsset
        Inherits TreeNode

        Public ReadOnly Property Asset As Asset
        Public ReadOnly Property SupportedScale As Scale

        Public Sub New(ByVal Asset As Asset)
            MyBase.New(String.Format("{0} ({1})", Asset.ActiveIPAddress, Asset.Version))
            Me.Asset = Asset
            ' The supported-scale match is looked up once, when the node is made.
            SupportedScale = FindSupportedScale(Asset)
        End Sub

        Public ReadOnly Property Supported As Boolean
            Get
                ' True only when a match exists and that match is itself flagged Supported.
                Return SupportedScale IsNot Nothing AndAlso SupportedScale.Supported
            End Get
        End Property

        Public ReadOnly Property MxBusinessScaleType As String
            Get
                Return GetMxBusinessScaleType(Asset.Type)
            End Get
        End Property

        Public Shared Function GetMxBusinessScaleType(ByVal Type As Scanner.ScaleTypeEnum) As String
            ' The scanner's type name is upper-cased and " SERIES" appended; a member named Abc
            ' gives "ABC SERIES".
            Return Type.ToString().ToUpperInvariant() & " SERIES"
        End Function
    End Class

    Public ReadOnly Property getScannedScales As List(Of Asset)
        Get
            Return m_Scanned
        End Get
    End Property

    Public ReadOnly Property getInvalidScales As List(Of InvalidDetectedScale)
        Get
            Return m_Invalid
        End Get
    End Property

    Friend Shared Function FindSupportedScale(ByVal Asset As Asset) As Scale
        Dim Type As String = ScannedAsset.GetMxBusinessScaleType(Asset.Type)
        ' The first entry of SupportedScales wins. It must have the same type name, ignoring case,
        ' and a Version, LegacyVersion or DisplayVersion equal to the asset's version.
        Return SupportedScales.Scale.FirstOrDefault(Function(s) String.Equals(s.Type, Type, StringComparison.OrdinalIgnoreCase) AndAlso
                                                        (s.Version = Asset.Version OrElse s.LegacyVersion = Asset.Version OrElse s.DisplayVersion = Asset.Version))
    End Function

    ''' <summary>Scans and waits for the end of the scan.</summary>
    Public Sub Scan(ByVal DetectionType As DialogDetectScales.DetectionTypeEnum, ByVal StartIP As String, ByVal EndIP As String,
                    ByVal includeUnsupported As Boolean, ByVal onlyMatchingGlobalProject As Boolean, ByVal includeClientScales As Boolean)
        m_Scanned.Clear()
        m_Invalid.Clear()
        ' Collects what ScaleDetected reports. Additions are made under a lock on the list, and
        ' the results are sorted only after the wait ends.
        Dim Found As New List(Of Asset)
        ' The Using disposes the scanner and the wait event whether the scan ended or timed out.
        Using Done As New ManualResetEvent(False), Detector As New Scanner()
            AddHandler Detector.ScaleDetected, Sub(a)
                                                   SyncLock Found
                                                       Found.Add(a)
                                                   End SyncLock
                                               End Sub
            ' A range sweep raises ScanCompleted for each address it asks; only its DeepScanCompleted ends it.
            AddHandler Detector.ScanCompleted, Sub() If DetectionType <> DialogDetectScales.DetectionTypeEnum.Network Then Done.Set()
            ' A deep scan's completion ends the wait for every detection type.
            AddHandler Detector.DeepScanCompleted, Sub() Done.Set()
            Detector.EnableRaisingEvents = True
            ' Network sweeps the range from StartIP to EndIP, and Scale asks only StartIP. Any
            ' other type broadcasts locally, ignoring both addresses.
            Select Case DetectionType
                Case DialogDetectScales.DetectionTypeEnum.Network
                    Detector.DetectScales(StartIP, EndIP)
                Case DialogDetectScales.DetectionTypeEnum.Scale
                    Detector.BroadcastToIPAddress(StartIP)
                Case Else
                    Detector.StartScanBroadcast()
            End Select
            ' On timeout the wait ends anyway, and whatever was detected so far is still sorted.
            If Not Done.WaitOne(SCAN_TIMEOUT_MS) Then m_Logger.Warn("Scale detection timed out")
        End Using

        ' Without a project database ProjectType is Nothing, which turns the type filter below
        ' off.
        Dim ProjectType As String = If(Common.DB Is Nothing, Nothing, Common.DB.ScaleType)
        For Each A As Asset In Found
            ' Client scales are skipped before any other check, so they are not recorded as
            ' unsupported either.
            If Not includeClientScales AndAlso A.Role = NetworkScale.ScaleUsageEnum.Client Then Continue For
            ' Only scales whose series name matches the project's scale type, ignoring case, are
            ' kept when this filter is on.
            If onlyMatchingGlobalProject AndAlso ProjectType IsNot Nothing AndAlso
                Not String.Equals(ScannedAsset.GetMxBusinessScaleType(A.Type), ProjectType, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim Supported As Scale = FindSupportedScale(A)
            ' An unsupported scale is always recorded in m_Invalid. It also goes into m_Scanned
            ' only when includeUnsupported is set.
            If Supported Is Nothing OrElse Not Supported.Supported Then
                m_Invalid.Add(New InvalidDetectedScale With {.ScaleType = ScannedAsset.GetMxBusinessScaleType(A.Type), .Version = A.Version, .Address = A.ActiveIPAddress})
                If Not includeUnsupported Then Continue For
            End If
            m_Scanned.Add(A)
        Next
    End Sub

    ''' <summary>Scans as the parameters say (on a worker thread), then closes the wait dialog.</summary>
    Public Sub StartScanningFromFirstRunWizard(ByVal Params As ScanParameters)
        Try
            ' Exceptions are logged, not rethrown, so the caller finds whatever results Scan had
            ' gathered.
            Scan(Params.DetectionType, Params.StartIP, Params.EndIP, Params.includeUnsupported, Params.onlyMatchingGlobalProject, Params.includeClientScales)
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            ' The wait dialog is closed whether the scan succeeded or failed.
            If Params.WaitDialog IsNot Nothing Then GalleNix.Common.CloseDialog(Params.WaitDialog)
        End Try
    End Sub

End Class
