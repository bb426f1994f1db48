Imports DevExpress.XtraEditors

''' <summary>User role management: each role and the secured functions it allows.</summary>
Public Class DialogRoleEditor
    Inherits DialogBase

    ''' <summary>
    ''' Holds the role ID strings that LoadRoles reads from ROLEs. Selecting one runs ShowRole, and
    ''' Delete acts on the selected ID.
    ''' </summary>
    Private ReadOnly m_Roles As New ListBox With {.Dock = DockStyle.Left, .Width = 180}
    ''' <summary>
    ''' Has one item per SecuredFunctionsEnum value, added once in the constructor. ShowRole sets
    ''' the check marks, and Save reads them.
    ''' </summary>
    Private ReadOnly m_Functions As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Private ReadOnly m_Name As New TextEdit With {.Dock = DockStyle.Top}

    Public Sub New()
        Text = "User Roles"
        Dim Panel As New Panel
        ' The Fill control is first in the collection, so WinForms docks it last. It then takes
        ' only the space left by the Top name box and the Left role list.
        Panel.Controls.AddRange({m_Functions, m_Name, m_Roles})
        AddContent(Panel)
        For Each F As LoggedInUserRights.SecuredFunctionsEnum In [Enum].GetValues(GetType(LoggedInUserRights.SecuredFunctionsEnum))
            m_Functions.Items.Add(F)
        Next
        AddHandler m_Roles.SelectedIndexChanged, AddressOf ShowRole
        AddButton("Close", Nothing, DialogResult.Cancel)
        AddButton("Delete", AddressOf Delete_Click)
        ' The role ID is whatever is in the name box, not the selected item. Typing a new name and
        ' saving creates a new role; an existing name gets its functions replaced.
        AddButton("Save", Sub() SaveRole(m_Name.Text, m_Functions.CheckedItems.Cast(Of LoggedInUserRights.SecuredFunctionsEnum)))
        LoadRoles()
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs)
        If m_Roles.SelectedItem Is Nothing Then Exit Sub
        ' The list is reloaded after deleting, so the deleted ID no longer appears.
        SQLCEDatabaseFunctions.DeleteRole(CStr(m_Roles.SelectedItem))
        LoadRoles()
    End Sub

    Private Sub LoadRoles()
        ' Clearing the items first keeps IDs from appearing twice when the list is reloaded after
        ' a save or delete.
        m_Roles.Items.Clear()
        m_Roles.Items.AddRange(SQLCEDatabaseFunctions.DB1Context.ROLEs.Select(Function(r) r.ID).ToArray())
    End Sub

    Private Sub ShowRole(sender As Object, e As EventArgs)
        Dim ID As String = CStr(m_Roles.SelectedItem)
        m_Name.Text = ID
        ' The role's rows are matched on ROLE, and their ID values are compared with the enum's
        ' integer values.
        Dim Allowed As List(Of Integer) = SQLCEDatabaseFunctions.DB1Context.SECURED_FUNCTIONS_IN_ROLE.Where(Function(f) f.ROLE = ID).Select(Function(f) f.ID).ToList()
        For i As Integer = 0 To m_Functions.Items.Count - 1
            ' Every item is set, not only the allowed ones, so checks from the previously shown
            ' role don't carry over. For example, with Allowed = {3, 7}, only the items whose enum
            ' value is 3 or 7 end up checked.
            m_Functions.SetItemChecked(i, Allowed.Contains(CInt(m_Functions.Items(i))))
        Next
    End Sub

    ''' <summary>Adds the role or replaces the functions of an existing one.</summary>
    Public Sub SaveRole(ByVal ID As String, ByVal Functions As IEnumerable(Of LoggedInUserRights.SecuredFunctionsEnum))
        ' A blank or whitespace-only name saves nothing.
        If String.IsNullOrWhiteSpace(ID) Then Exit Sub
        Dim IDs As Integer() = Functions.Select(Function(f) CInt(f)).ToArray()
        ' Whether the ID already exists decides between replacing its functions (EditRole) and
        ' creating it (AddRole).
        If SQLCEDatabaseFunctions.DB1Context.ROLEs.Any(Function(r) r.ID = ID) Then
            SQLCEDatabaseFunctions.EditRole(ID, IDs)
        Else
            SQLCEDatabaseFunctions.AddRole(ID, IDs)
        End If
        LoadRoles()
    End Sub

End Class
