' Lets the user choose either the current project or one of the .mxb backups found in the
' configured backup folder, and whether to include media. The choice list is filled when the
' dialog is shown, with index 0 reserved for the current project. Filename and IncludeMedia expose
' the selection.
Imports System.IO
Imports Database
Imports Localisation

Public Class DialogEmailProject

    Public Sub New()
        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Translate.GetScreenText(Me.Text)
        LabelControl.Text = Translate.GetScreenText(LabelControl.Text)
        CheckEdit_Media.Text = Translate.GetScreenText(CheckEdit_Media.Text)
        SimpleButton_Cancel.Text = Translate.GetScreenText(SimpleButton_Cancel.Text)
        SimpleButton_OK.Text = Translate.GetScreenText(SimpleButton_OK.Text)
    End Sub

    Private Sub DialogEmailProject_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Entry 0 is the translated "Current project", and backup names follow it, so Filename
        ' depends on this position.
        ComboBoxEdit.Properties.Items.Add(Translate.GetScreenText("Current project"))

        Dim di As New DirectoryInfo(MXSettings.App_BackupLocation)
        Dim fi As FileInfo()

        fi = di.GetFiles("*.mxb")
        Dim ff As FileInfo

        For Each ff In fi
            ComboBoxEdit.Properties.Items.Add(Path.GetFileNameWithoutExtension(ff.Name))
        Next

        ComboBoxEdit.SelectedIndex = 0
    End Sub

    Public ReadOnly Property Filename As String
        Get
            ' Nothing means the current project rather than a backup. For example, choosing
            ' "weekly" returns "weekly.mxb".
            If ComboBoxEdit.SelectedIndex = 0 Then
                Return Nothing
            End If
            Return ComboBoxEdit.SelectedItem & ".mxb"
        End Get
    End Property

    Public ReadOnly Property IncludeMedia As Boolean
        Get
            Return CheckEdit_Media.Checked
        End Get
    End Property

End Class
