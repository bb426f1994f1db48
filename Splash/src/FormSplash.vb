Imports System.Threading

Public Class FormSplash

#Region " Constants "

    Private Const STR_MXREPORTS_EXE As String = "MXReports.exe"
    Private Const STR_MXBUSINESS_EXE As String = "MXBusiness.exe"

#End Region

#Region " Construction "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " FormSplash events "

    Private Sub FormSplash_Shown(sender As Object, e As EventArgs) _
    Handles Me.Shown
        ' Run MX on another thread so the splash screen stays responsive
        ThreadPool.QueueUserWorkItem(New WaitCallback(AddressOf RunMX))
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Run MX and show its main form
    ''' </summary>
    ''' <param name="state">Not used</param>
    Private Sub RunMX(state As Object)
        Dim strMXApp As String
        ' Never assigned, so it stays IntPtr.Zero, meaning no main window yet.
        Dim ptrHandle As IntPtr

        ' Finally runs on every path, including Exit Sub, so the splash always shuts down.
        Try

            ' Determine which MX app to run
            strMXApp = String.Empty
            ' Relative names resolve against the working directory; Reports wins if both exist.
            If IO.File.Exists(STR_MXREPORTS_EXE) Then
                strMXApp = STR_MXREPORTS_EXE
            ElseIf IO.File.Exists(STR_MXBUSINESS_EXE) Then
                strMXApp = STR_MXBUSINESS_EXE
            End If

            Using procMX As Process = Process.Start(New ProcessStartInfo(strMXApp))

                ' Wait for MX to show its main window. Mono never reports a window handle (always 0), so there
                ' the wait ends after 30 seconds, or as when the user closed MX once MX has exited.
                Dim waitEnd As Date = Date.Now.AddSeconds(30)
                While procMX.MainWindowHandle = ptrHandle AndAlso Date.Now < waitEnd
                    If procMX.HasExited Then Exit Sub
                    Thread.Sleep(1000)
                    ' Process caches MainWindowHandle; without Refresh the loop would keep reading
                    ' the first, zero value and never end.
                    procMX.Refresh()
                    Application.DoEvents()
                End While

                ' Make MX visible
                AppActivate(procMX.Id)

            End Using

        Catch icEx As InvalidOperationException When strMXApp <> String.Empty

            ' The user probably closed MX
            Exit Sub

        Catch ex As Exception

            MsgBox("Exception while trying to start application: " & ex.Message)

        Finally

            ' Time to end this
            Application.Exit()

        End Try

    End Sub

#End Region

End Class
