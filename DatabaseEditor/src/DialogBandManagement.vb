''' <summary>Band management: each store's band (the group of stores that share prices), edited in a grid and saved.</summary>
Public Class DialogBandManagement
    Inherits DialogBase

    Private ReadOnly m_View As DevExpress.XtraGrid.Views.Grid.GridView
    Private ReadOnly m_Stores As ComponentModel.BindingList(Of StoreObject)

    ''' <summary>Band: show only the stores of this band; Nothing shows every store.</summary>
    Public Sub New(ByVal Band As Integer?)
        Text = "Band Management"
        m_View = AddGrid()
        m_Stores = New ComponentModel.BindingList(Of StoreObject)(If(Band.HasValue, SQLCEDatabaseFunctions.GetStoresInBand(Band.Value), SQLCEDatabaseFunctions.GetStores(Nothing)))
        m_View.GridControl.DataSource = m_Stores
        AddButton("Cancel", Nothing, DialogResult.Cancel)
        AddButton("Save", AddressOf Save_Click)
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs)
        SaveChanges()
        DialogResult = DialogResult.OK
    End Sub

    Public Sub SaveChanges()
        For Each Store As StoreObject In m_Stores
            SQLCEDatabaseFunctions.AddUpdateStore(Store)
        Next
    End Sub

End Class
