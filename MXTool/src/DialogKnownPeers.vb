''' <summary>
''' The peers (other MXBusiness instances sharing the database) this instance knows.
''' </summary>
Public Class DialogKnownPeers
    Inherits Form

    Public Sub New()
        Text = Localisation.Translate.GetScreenText("Known Peers")
        Size = New Size(400, 300)
        StartPosition = FormStartPosition.CenterParent
        Dim List As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        List.Columns.Add(Localisation.Translate.GetScreenText("Peer"), 180)
        List.Columns.Add(Localisation.Translate.GetScreenText("Name"), 180)
        ' LoadPeers runs before the loop so that Peers is read after it is loaded. Each entry
        ' becomes one row, with its key in the Peer column and its value in the Name column.
        PeerManagement.LoadPeers()
        For Each Peer As KeyValuePair(Of String, String) In PeerManagement.Peers
            List.Items.Add(New ListViewItem(New String() {Peer.Key, Peer.Value}))
        Next
        Dim Button_Close As New Button With {.Text = Localisation.Translate.GetScreenText("Close"), .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        ' The filling list is added before the bottom button. Docking is laid out from the
        ' last-added control, so the button takes the bottom strip and the list fills the rest.
        Controls.Add(List)
        Controls.Add(Button_Close)
        ' Escape clicks Close, and the dialog returns OK.
        CancelButton = Button_Close
    End Sub

End Class
