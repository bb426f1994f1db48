Imports DevExpress.XtraEditors

''' <summary>
''' Asks the user to confirm an action. With ConfirmWithCheck the user must tick the
''' acknowledgement first; with RequireAdminPassword the admin user's password must be entered.
''' </summary>
Public Class DialogConfirmAdminAction
    Inherits DialogBase

    ''' <summary>
    ''' Stays Nothing unless ConfirmWithCheck is set, and UpdateOK takes Nothing to mean no tick is
    ''' needed.
    ''' </summary>
    Private ReadOnly m_Acknowledge As CheckEdit
    ''' <summary>
    ''' Stays Nothing unless RequireAdminPassword is set, and OK_Click checks the password only when
    ''' this box exists.
    ''' </summary>
    Private ReadOnly m_Password As TextEdit
    ''' <summary>
    ''' The OK button gets no DialogResult of its own, so a click does not close the dialog; only
    ''' OK_Click closes it, once its checks pass.
    ''' </summary>
    Private ReadOnly m_OK As SimpleButton

    Public Sub New(ByVal Caption As String, ByVal Text As String, ByVal ConfirmWithCheck As Boolean, ByVal RequireAdminPassword As Boolean)
        Me.Text = Caption
        Size = New Size(460, 260)
        Dim Panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8), .WrapContents = False}
        Panel.Controls.Add(New LabelControl With {.Text = Text, .AutoSize = True, .MaximumSize = New Size(420, 0)})
        If ConfirmWithCheck Then
            m_Acknowledge = New CheckEdit With {.Text = "I understand and want to continue", .Width = 400}
            ' Each tick or untick of the acknowledgement enables or disables OK again.
            AddHandler m_Acknowledge.CheckedChanged, Sub() UpdateOK()
            Panel.Controls.Add(m_Acknowledge)
        End If
        If RequireAdminPassword Then
            Panel.Controls.Add(New LabelControl With {.Text = "Administrator password", .AutoSize = True})
            m_Password = New TextEdit With {.Width = 200}
            m_Password.Properties.PasswordChar = "*"c
            Panel.Controls.Add(m_Password)
        End If
        AddContent(Panel)
        AddButton("Cancel", Nothing, DialogResult.Cancel)
        m_OK = AddButton("OK", AddressOf OK_Click)
        ' Runs after m_OK exists, so OK starts disabled whenever a tick is required.
        UpdateOK()
    End Sub

    Private Sub UpdateOK()
        m_OK.Enabled = m_Acknowledge Is Nothing OrElse m_Acknowledge.Checked
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs)
        If m_Password IsNot Nothing Then
            ' Only the user row whose ID is "admin" is checked; if there is no such row, no
            ' password is accepted.
            Dim Admin As USER = SQLCEDatabaseFunctions.DB1Context.USERs.FirstOrDefault(Function(u) u.ID = "admin")
            ' Both sides turn Nothing into an empty string before they are compared, so a Nothing
            ' on either side cannot throw.
            If Admin Is Nothing OrElse If(Admin.PASSWORD, "") <> If(m_Password.Text, "") Then
                GalleNix.ABMessageBox.Show(Me, "The password is not correct.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaves DialogResult as None, so the dialog stays open and the user can type the
                ' password again.
                Exit Sub
            End If
        End If
        DialogResult = DialogResult.OK
    End Sub

End Class
