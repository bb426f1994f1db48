''' <summary>
''' Edits one user's name and password (and the ID of a new user); OK saves.
''' </summary>
Public Class DialogEditUser
    Inherits Form

    ''' <summary>
    ''' The user object passed in is edited in place, so a saved change is visible to the caller.
    ''' </summary>
    Private ReadOnly m_User As USER
    Private ReadOnly m_ID As New TextBox With {.Width = 200}
    Private ReadOnly m_Name As New TextBox With {.Width = 200}
    ''' <summary>
    ''' The field is masked but filled with the stored password, so OK without typing saves it
    ''' unchanged.
    ''' </summary>
    Private ReadOnly m_Password As New TextBox With {.Width = 200, .UseSystemPasswordChar = True}

    Public Sub New(ByVal UserToEdit As USER)
        m_User = UserToEdit
        Text = Localisation.Translate.GetScreenText("Edit User") & " - " & m_User.ID
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(340, 200)
        Dim Layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        Layout.Controls.Add(New Label With {.Text = Localisation.Translate.GetScreenText("User ID"), .AutoSize = True})
        Layout.Controls.Add(m_ID)
        Layout.Controls.Add(New Label With {.Text = Localisation.Translate.GetScreenText("Name"), .AutoSize = True})
        Layout.Controls.Add(m_Name)
        Layout.Controls.Add(New Label With {.Text = Localisation.Translate.GetScreenText("Password"), .AutoSize = True})
        Layout.Controls.Add(m_Password)
        Dim Button_OK As New Button With {.Text = Localisation.Translate.GetScreenText("OK"), .DialogResult = DialogResult.OK}
        Dim Button_Cancel As New Button With {.Text = Localisation.Translate.GetScreenText("Cancel"), .DialogResult = DialogResult.Cancel}
        Layout.Controls.Add(Button_OK)
        Layout.Controls.Add(Button_Cancel)
        Controls.Add(Layout)
        AcceptButton = Button_OK
        CancelButton = Button_Cancel
        ' Saving runs on FormClosing rather than on the button's Click, so the check below can
        ' cancel the close and keep the dialog open.
        AddHandler FormClosing, AddressOf Save
        m_ID.Text = m_User.ID
        ' The ID can only be typed for a Detached user, one not yet in the context. A user who is
        ' already stored keeps their ID.
        m_ID.ReadOnly = m_User.EntityState <> EntityState.Detached
        m_Name.Text = m_User.NAME
        m_Password.Text = m_User.PASSWORD
    End Sub

    ''' <summary>On OK: a new user without an ID is refused (the dialog stays open), else the user is saved.</summary>
    Private Sub Save(sender As Object, e As FormClosingEventArgs)
        ' Cancel, Escape or the close box all leave the user unchanged.
        If DialogResult <> DialogResult.OK Then Exit Sub
        If String.IsNullOrWhiteSpace(m_ID.Text) Then
            GalleNix.ABMessageBox.Show("A user ID must be specified", "Invalid user ID", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If
        ' Name and password are copied without checks, so either one may be saved empty.
        m_User.NAME = m_Name.Text
        m_User.PASSWORD = m_Password.Text
        ' A detached user gets the typed ID and is added to the context, so SaveChanges inserts
        ' it. An attached user is updated through change tracking.
        If m_User.EntityState = EntityState.Detached Then
            m_User.ID = m_ID.Text
            SQLCEDatabaseFunctions.DB1Context.USERs.AddObject(m_User)
        End If
        ' SaveChanges writes every pending change in the shared context, not only this user's.
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
    End Sub

End Class
