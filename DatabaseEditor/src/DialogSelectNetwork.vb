Imports DevExpress.XtraEditors

''' <summary>Picks the network (by one of its scales) whose data an MXi export takes, and whether the local printer configuration goes with it.</summary>
Public Class DialogSelectNetwork
    Inherits DialogBase

    ''' <summary>
    ''' Each item is a NetworkScale, and the list shows it by its NetworkDescripion property.
    ''' </summary>
    Private ReadOnly m_Networks As New ListBox With {.DisplayMember = "NetworkDescripion"}
    Private ReadOnly m_LocalPrinter As New CheckEdit With {.Text = "Local printer configuration", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Select Network"
        Size = New Size(420, 360)
        Dim Panel As New Panel
        m_Networks.Dock = DockStyle.Fill
        Panel.Controls.AddRange({m_Networks, m_LocalPrinter})
        AddContent(Panel)
        ' Scales are grouped by NetworkID and the first of each group stands for its network. For
        ' example, scales A and B in network 1 and C in network 2 list only A and C.
        m_Networks.Items.AddRange(SQLCEDatabaseFunctions.GetNetworkScales(False, False).GroupBy(Function(s) s.NetworkID).Select(Function(g) g.First()).ToArray())
        ' The first network is preselected so OK works at once; an empty list leaves nothing
        ' selected.
        If m_Networks.Items.Count > 0 Then m_Networks.SelectedIndex = 0
        AddButton("Cancel", Nothing, DialogResult.Cancel)
        ' Without a selection OK does nothing and the dialog stays open.
        AddButton("OK", Sub() If SelectedNetwork IsNot Nothing Then DialogResult = DialogResult.OK)
    End Sub

    Public ReadOnly Property SelectedNetwork As NetworkScale
        Get
            Return TryCast(m_Networks.SelectedItem, NetworkScale)
        End Get
    End Property

    Public ReadOnly Property LocalPrinterConfiguration As Boolean
        Get
            Return m_LocalPrinter.Checked
        End Get
    End Property

End Class
