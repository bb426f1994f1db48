''' <summary>
''' Opens a diagnostics log file collected from a scale and shows its text.
''' </summary>
Public Class DialogDiagnosticsLogViewer
    Inherits DialogLogViewer

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Text = Localisation.Translate.GetScreenText("Diagnostics Logs")
        Using dlg As New OpenFileDialog With {.InitialDirectory = ApplicationDataLocation, .Filter = Localisation.Translate.GetScreenText("Log files|*.log;*.txt|All files|*.*")}
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                AddText(IO.File.ReadAllText(dlg.FileName))
                Text = Text & " - " & IO.Path.GetFileName(dlg.FileName)
            Else
                Close()
            End If
        End Using
    End Sub

End Class
