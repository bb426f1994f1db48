Imports System.ComponentModel

''' <summary>
''' The Network Centre: stores, their networks and the networked scales, read from the database,
''' added, edited, deleted and detected here. Communications and remote control are handed to the
''' host program through events, and MXBusiness is locked (GetGlobalMutex) while the dialog is open.
''' </summary>
Partial Public Class DialogNetworkEditor
    Inherits DialogBase

    Public Delegate Sub DoCommunicationsEventHandler(sender As Object, ByRef e As CommunicationsEventArgs)
    Public Delegate Sub RemoteControlEventHandler(sender As Object, ByRef scale As NetworkScale)
    Public Delegate Sub GetGlobalMutexEventHandler(BusyState As Boolean, StartingUp As Boolean)

    Public Event DoCommunications As DoCommunicationsEventHandler
    Public Event RemoteControl As RemoteControlEventHandler
    Public Event GetGlobalMutex As GetGlobalMutexEventHandler

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(DialogNetworkEditor))
    Private ReadOnly m_Tree As New TreeView With {.HideSelection = False}
    Private ReadOnly m_Properties As New PropertyGrid With {.Dock = DockStyle.Right, .Width = 300}
    Private ReadOnly m_Invalid As New List(Of NetworkScale)

    Public Sub New()
        Text = "Network Centre"
        Size = New Size(1000, 560) ' wide enough for its nine buttons in one row
        Dim Panel As New Panel
        m_Tree.Dock = DockStyle.Fill
        Panel.Controls.AddRange({m_Tree, m_Properties})
        AddContent(Panel)
        AddHandler m_Tree.AfterSelect, Sub() m_Properties.SelectedObject = m_Tree.SelectedNode?.Tag
        AddButton("Close", Nothing, DialogResult.OK)
        AddButton("Remote Control", Sub() If SelectedScale() IsNot Nothing Then RaiseEvent RemoteControl(Me, SelectedScale()))
        AddButton("Collect Totals", Sub() Communicate(CommunicationsEventArgs.CommunicationTypeEnum.CollectTotals))
        AddButton("Send", Sub() Communicate(CommunicationsEventArgs.CommunicationTypeEnum.Send))
        AddDetectButton()
        AddButton("Delete", AddressOf Delete_Click)
        AddButton("Save", AddressOf Save_Click)
        AddButton("Add Scale", AddressOf AddScale_Click)
        AddButton("Add Store", AddressOf AddStore_Click)
        LoadTree()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        RaiseEvent GetGlobalMutex(True, False)
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        RaiseEvent GetGlobalMutex(False, False)
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>The store nodes, each holding its network nodes, each holding its scales (NetworkTreeNode).</summary>
    Public ReadOnly Property Nodes As TreeNodeCollection
        Get
            Return m_Tree.Nodes
        End Get
    End Property

    Public Sub LoadTree()
        m_Tree.BeginUpdate()
        m_Tree.Nodes.Clear()
        Dim Scales As List(Of NetworkScale) = SQLCEDatabaseFunctions.GetNetworkScales(False, False)
        Dim Stores = SQLCEDatabaseFunctions.GetStores(Nothing).Select(Function(s) New KeyValuePair(Of Long, String)(s.ID, s.StoreName)).ToList()
        If Scales.Any(Function(s) Not Stores.Any(Function(st) st.Key = s.StoreID)) Then Stores.Add(New KeyValuePair(Of Long, String)(0, "(No store)"))
        For Each Store In Stores
            Dim StoreNode As TreeNode = m_Tree.Nodes.Add(Store.Key.ToString(), Store.Value)
            StoreNode.Tag = SQLCEDatabaseFunctions.GetStores(Store.Key).FirstOrDefault()
            For Each Network In Scales.Where(Function(s) s.StoreID = Store.Key).GroupBy(Function(s) s.NetworkID)
                Dim NetworkNode As TreeNode = StoreNode.Nodes.Add(String.Format("{0} - {1} ({2} {3})", Network.Key, Network.First.NetworkDescripion, Network.First.NetworkType, Network.First.NetworkVersion))
                For Each NS In Network
                    NetworkNode.Nodes.Add(New NetworkTreeNode(NS))
                Next
            Next
        Next
        m_Tree.ExpandAll()
        m_Tree.EndUpdate()
    End Sub

    Private Function SelectedScale() As NetworkScale
        Return TryCast(m_Tree.SelectedNode?.Tag, NetworkScale)
    End Function

    ''' <summary>
    ''' Writes scales (detected or entered) to the database. With NewNetworks, each scale without a
    ''' network gets a network of its own; StoreID places scales that have no store. Scales of an
    ''' unsupported type or version are not written but kept for ShowInvalidDetectedScaleDetails.
    ''' </summary>
    Public Sub CreateDetectedScales(ByVal Scales As List(Of NetworkScale), ByVal IsFromScan As Boolean, ByVal StoreID As Long, ByVal NewNetworks As Boolean)
        Dim NextNetwork As Integer = SQLCEDatabaseFunctions.GetNetworkScales(False, False).Select(Function(s) s.NetworkID).DefaultIfEmpty(0).Max() + 1
        For Each NS As NetworkScale In Scales
            If Not SupportedScales.Scale.Any(Function(s) String.Equals(s.Type, NS.NetworkType, StringComparison.OrdinalIgnoreCase) AndAlso
                                                  (s.Version = NS.NetworkVersion OrElse s.DisplayVersion = NS.NetworkVersion OrElse s.LegacyVersion = NS.NetworkVersion)) Then
                m_Invalid.Add(NS)
                Continue For
            End If
            If NS.StoreID = 0 Then NS.StoreID = StoreID
            If NewNetworks AndAlso NS.NetworkID = 0 Then
                NS.NetworkID = NextNetwork
                NextNetwork += 1
            End If
            If NS.InternalMachineID = 0 Then NS.InternalMachineID = 1
            If NS.PhysicalMachineID = 0 Then NS.PhysicalMachineID = NS.InternalMachineID
            If String.IsNullOrEmpty(NS.ScaleDescription) Then NS.ScaleDescription = NS.ScaleAddress
            ' The platform names the type: platform "XM" is type "XM SERIES".
            If String.IsNullOrEmpty(NS.Platform) Then NS.Platform = NS.NetworkType.ToUpperInvariant().Replace(" SERIES", "")
            If String.IsNullOrEmpty(NS.ScaleVersion) Then NS.ScaleVersion = NS.NetworkVersion
            SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(NS, IsFromScan, Common.DB)
        Next
        LoadTree()
    End Sub

    ''' <summary>Tells the user which scales were not added because their type or version is not supported.</summary>
    Public Sub ShowInvalidDetectedScaleDetails(ByVal Owner As IWin32Window)
        If m_Invalid.Count = 0 Then Exit Sub
        Dim Text As String = "The following scales are not supported and were not added:" & vbCrLf &
            String.Join(vbCrLf, m_Invalid.Select(Function(s) String.Format("  {0} {1} ({2})", s.NetworkType, s.NetworkVersion, s.ScaleAddress)))
        m_Invalid.Clear()
        GalleNix.ABMessageBox.ShowNoTranslate(Text, "Unsupported scales", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub Communicate(ByVal Type As CommunicationsEventArgs.CommunicationTypeEnum)
        Dim Scales As New List(Of NetworkScale)
        CollectScales(m_Tree.SelectedNode, Scales)
        If Scales.Count = 0 Then Exit Sub
        Dim Args As New CommunicationsEventArgs(Scales, Type)
        RaiseEvent DoCommunications(Me, Args)
        LoadTree()
    End Sub

    Private Shared Sub CollectScales(ByVal Node As TreeNode, ByVal Scales As List(Of NetworkScale))
        If Node Is Nothing Then Exit Sub
        If TypeOf Node Is NetworkTreeNode Then Scales.Add(CType(Node, NetworkTreeNode).Scale)
        For Each Child As TreeNode In Node.Nodes
            CollectScales(Child, Scales)
        Next
    End Sub

    Private Sub AddStore_Click(sender As Object, e As EventArgs)
        Dim Store As StoreObject = SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("New Store", "", "", "", "", "", "", "", "", 0, ""))
        LoadTree()
        m_Tree.SelectedNode = m_Tree.Nodes(Store.ID.ToString())
    End Sub

    Private Sub AddScale_Click(sender As Object, e As EventArgs)
        Dim StoreNode As TreeNode = m_Tree.SelectedNode
        While StoreNode IsNot Nothing AndAlso StoreNode.Parent IsNot Nothing
            StoreNode = StoreNode.Parent
        End While
        Dim Selected As NetworkScale = SelectedScale()
        Dim Template As Scale = SupportedScales.Scale.First(Function(s) s.Supported AndAlso Not s.ConversionOnly)
        Dim NS As New NetworkScale With {.StoreID = If(StoreNode Is Nothing, 0, CLng(StoreNode.Name)), .NetworkID = If(Selected Is Nothing, 0, Selected.NetworkID),
            .NetworkType = If(Selected Is Nothing, Template.Type, Selected.NetworkType), .NetworkVersion = If(Selected Is Nothing, Template.Version, Selected.NetworkVersion),
            .NetworkDescripion = If(Selected Is Nothing, "New Network", Selected.NetworkDescripion), .ScaleAddress = "127.0.0.1", .ScalePort = SQLCEDatabaseFunctions.GetServicePortNumber(If(Selected Is Nothing, Template.Type, Selected.NetworkType)),
            .InternalMachineID = If(Selected Is Nothing, 1, SQLCEDatabaseFunctions.GetNetworkScales(False, False).Where(Function(s) s.NetworkID = Selected.NetworkID).Max(Function(s) s.InternalMachineID) + 1),
            .ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, .Enabled = True, .CollectTotals = True}
        CreateDetectedScales(New List(Of NetworkScale) From {NS}, False, NS.StoreID, True)
        ShowInvalidDetectedScaleDetails(Me)
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs)
        Dim NS As NetworkScale = SelectedScale()
        ' AddOrUpdateNetworkScale finds scales by serial number, which a scale entered here has not
        ' (until the scale is asked for it) and which may be typed or corrected here: the scale's own row takes a
        ' serial number typed here, by which AddOrUpdateNetworkScale then finds it and saves every field; without one, the row takes its edits.
        Dim Row = If(NS Is Nothing, Nothing, SQLCEDatabaseFunctions.DB1Context.SCALEs.FirstOrDefault(Function(s) s.MID = NS.InternalMachineID AndAlso s.NETID = NS.NetworkID))
        If Row IsNot Nothing AndAlso Not String.IsNullOrEmpty(NS.SerialNumber) Then
            Row.SERIAL_NUMBER = NS.SerialNumber
            SQLCEDatabaseFunctions.DB1Context.SaveChanges()
            Row = Nothing
        End If
        If Row IsNot Nothing Then
            Row.DESC = NS.ScaleDescription
            Row.IPAD = NS.ScaleAddress
            Row.PORT = NS.ScalePort
            Row.NETWORK.DESC = NS.NetworkDescripion
            SQLCEDatabaseFunctions.DB1Context.SaveChanges()
        ElseIf NS IsNot Nothing Then
            SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(NS, False, Common.DB)
        ElseIf TypeOf m_Tree.SelectedNode?.Tag Is StoreObject Then
            SQLCEDatabaseFunctions.AddUpdateStore(CType(m_Tree.SelectedNode.Tag, StoreObject))
        End If
        LoadTree()
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs)
        If TypeOf m_Tree.SelectedNode?.Tag Is NetworkScale Then
            SQLCEDatabaseFunctions.DeleteNetworkScale(SelectedScale(), Common.DB)
        ElseIf TypeOf m_Tree.SelectedNode?.Tag Is StoreObject Then
            SQLCEDatabaseFunctions.DeleteStore(CType(m_Tree.SelectedNode.Tag, StoreObject), Common.DB)
        End If
        LoadTree()
    End Sub

    ''' <summary>Asks the scales for their asset details (serial number, MAC address), which the communications job writes to their records.</summary>
    Public Sub UpdateSerialNumbersForExistingScales(ByVal Scales As List(Of NetworkScale))
        If Scales.Count = 0 Then Exit Sub
        Dim Args As New CommunicationsEventArgs(Scales, CommunicationsEventArgs.CommunicationTypeEnum.GetAssetDetails)
        RaiseEvent DoCommunications(Me, Args)
    End Sub

    Public Sub UpdateMACAddressForExistingScales(ByVal Scales As List(Of NetworkScale))
        UpdateSerialNumbersForExistingScales(Scales)
    End Sub

    ''' <summary>The network tree's images, in order: store, network, scale (blank placeholders).</summary>
    Public Shared Sub LoadImages(ByVal Images As ImageList)
        For i As Integer = 1 To 3
            Images.Images.Add(New Bitmap(Images.ImageSize.Width, Images.ImageSize.Height))
        Next
    End Sub

    ''' <summary>Adds the Detect button (in DialogNetworkEditor.Detect.vb).</summary>
    Partial Private Sub AddDetectButton()
    End Sub

End Class
