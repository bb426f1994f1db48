''' <summary>Asset information: the identity and state of every networked scale (address, type, version, serial, MAC...).</summary>
Public Class DialogAssetInformation
    Inherits DialogBase

    Public Sub New()
        Text = "Asset Information"
        Size = New Size(900, 480)
        Dim View = AddGrid()
        View.OptionsBehavior.Editable = False
        View.GridControl.DataSource = SQLCEDatabaseFunctions.GetNetworkScales(False, False)
        AddButton("Close", Nothing, DialogResult.Cancel)
    End Sub

End Class
