''' <summary>
''' The users of MXBusiness: add one or edit the selected one with DialogEditUser.
''' </summary>
Public Class DialogUserEditor
    Inherits Form

    Private ReadOnly m_Users As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "ID"}

    Public Sub New()
        Text = Localisation.Translate.GetScreenText("Users")
        Size = New Size(300, 350)
        StartPosition = FormStartPosition.CenterParent
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 35}
        Dim Button_Close As New Button With {.Text = Localisation.Translate.GetScreenText("Close"), .DialogResult = DialogResult.OK}
        Dim Button_Edit As New Button With {.Text = Localisation.Translate.GetScreenText("Edit")}
        Dim Button_Add As New Button With {.Text = Localisation.Translate.GetScreenText("Add")}
        AddHandler Button_Edit.Click, AddressOf EditSelected
        AddHandler Button_Add.Click, AddressOf AddUser
        AddHandler m_Users.DoubleClick, AddressOf EditSelected
        ' With RightToLeft flow, the first control added sits rightmost, so Close appears at the
        ' right, then Edit, then Add.
        Buttons.Controls.AddRange(New Control() {Button_Close, Button_Edit, Button_Add})
        Controls.Add(m_Users)
        Controls.Add(Buttons)
        ' Escape clicks Close, which closes the form with DialogResult OK.
        CancelButton = Button_Close
        ' The list binds to a snapshot copy of the context's USERs, so later database changes
        ' appear only when this line's query is run again.
        m_Users.DataSource = SQLCEDatabaseFunctions.DB1Context.USERs.ToList()
    End Sub

    Private Sub AddUser(sender As Object, e As EventArgs)
        Using dlg As New DialogEditUser(New USER)
            ' The list is requeried only when the add dialog returns OK, so a cancelled add leaves
            ' it unchanged.
            If dlg.ShowDialog(Me) = DialogResult.OK Then m_Users.DataSource = SQLCEDatabaseFunctions.DB1Context.USERs.ToList()
        End Using
    End Sub

    Private Sub EditSelected(sender As Object, e As EventArgs)
        ' A double-click or Edit with no selection, such as on an empty list, does nothing.
        If m_Users.SelectedItem Is Nothing Then Return
        Using dlg As New DialogEditUser(CType(m_Users.SelectedItem, USER))
            ' The list is not requeried after an edit, whatever the dialog returns.
            dlg.ShowDialog(Me)
        End Using
    End Sub

End Class
