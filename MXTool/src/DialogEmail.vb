' Collects an email recipient, subject and message, with the recipient prefilled from the last
' address sent to. Closing with OK is blocked until the recipient text parses as a MailAddress,
' and callers read the entered values through the read-only properties afterwards.
Imports System.Net.Mail
Imports Database.MXSettings
Imports GalleNix
Imports Localisation

Public Class DialogEmail

    Public Sub New()

        InitializeComponent()
        TextEdit_To.EditValue = Email_LastSentToAddress

        'set any screen strings not covered
        GetScreenTexts()

    End Sub

    Private Sub DialogEmail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only OK closes are validated, so Cancel always closes without checks.
        If Me.DialogResult = DialogResult.OK Then
            Try
                ' The MailAddress constructor throws on empty or malformed text. The object is
                ' discarded because the parse itself is the check.
                Dim EMailAddress As New MailAddress(CStr(TextEdit_To.EditValue))
            Catch ex As System.Exception
                ABMessageBox.ShowNoTranslate(ex.Message, Translate.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextEdit_To.SelectAll()
                TextEdit_To.Focus()
                ' Cancelling the close keeps the dialog open, with the bad text selected for
                ' correction.
                e.Cancel = True
            End Try
        End If
    End Sub

    Private Sub TextEdit_To_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextEdit_To.KeyPress

        Dim TypedChar As Char = e.KeyChar
        Dim TypedText As String = TypedChar.ToString

        Select Case TypedText
            Case " "
                ' Marking a typed space as handled stops it from reaching the editor.
                e.Handled = True
            Case Else
                e.Handled = False
        End Select

    End Sub

    Private Sub GetScreenTexts()

        ' The caption is translated here because the recursive pass covers only the layout
        ' control's children.
        Me.Text = Translate.GetScreenText(Me.Text)
        GetScreenTextsRecurse(LayoutControl_Email)


    End Sub

    Public ReadOnly Property EmailAddress() As String
        Get
            Return TextEdit_To.Text
        End Get
    End Property
    Public ReadOnly Property Message() As String
        Get
            Return MemoEdit_Message.Text
        End Get
    End Property

    Public ReadOnly Property Subject() As String
        Get
            Return TextEdit_Subject.Text
        End Get
    End Property


End Class
