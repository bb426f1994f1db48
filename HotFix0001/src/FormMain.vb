' Removes an installed TrueType font file and its registry entries, then offers to reboot. The
' Start click handler runs a fixed sequence and marks each stage with a tick or cross image. It
' first resolves the fonts folder into the shared m_FontPath buffer, then unregisters and deletes
' the font file found there, then deletes the font's registry entries. GetFontsFolder must run
' before RemoveInstalledFont, which builds its path from m_FontPath. Every step reports progress
' through Log into the memo control, and a fully successful run asks whether to restart through
' WMI.
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Management

Public Class FormMain
    '-----------------------------------------------------------------------------------------------------
    Private Const DEJAVUSANTTF As String = "DejaVuSans.ttf"
    ''' <summary>
    ''' Capacity 300 is preallocated so the native SHGetFolderPath has room to write the path.
    ''' GetFontsFolder fills it and RemoveInstalledFont reads it.
    ''' </summary>
    Private ReadOnly m_FontPath As New StringBuilder(300)
    '-----------------------------------------------------------------------------------------------------
    <SecurityPermission(SecurityAction.Demand)> _
    Private Sub SimpleButton_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton_Start.Click
        ' Success starts True and is cleared by any failing stage or caught exception. Finally
        ' uses it to choose between offering a restart and re-enabling Start for a retry.
        Dim Success As Boolean = True
        ' Both buttons are disabled so the sequence cannot be restarted or the form closed while
        ' DoEvents pumps messages mid-run.
        SimpleButton_Done.Enabled = False
        SimpleButton_Start.Enabled = False
        Try
            Application.DoEvents()
            MemoEdit1.Text = ""
            Log("Started...")
            ' GetFontsFolder either returns True or throws, so its failure path is the Catch
            ' block, which skips every image update.
            If GetFontsFolder() Then
                Application.DoEvents()
                If RemoveInstalledFont() Then
                    PictureEdit1.Image = My.Resources.Tick
                Else
                    PictureEdit1.Image = My.Resources.Cross
                    Success = False
                End If
                Application.DoEvents()
                If RemoveRegistrySettings() Then
                    PictureEdit2.Image = My.Resources.Tick
                Else
                    PictureEdit2.Image = My.Resources.Cross
                    Success = False
                End If
                Application.DoEvents()
                ' PictureEdit4 summarises both stages and shows a tick only if neither reported
                ' failure.
                If Success Then
                    PictureEdit4.Image = My.Resources.Tick
                Else
                    PictureEdit4.Image = My.Resources.Cross
                End If
            End If
        Catch ex As Exception
            Success = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            If Success = True Then
                If MessageBox.Show("HotFix applied. The system MUST be restarted to complete the process, would you like to restart now", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    ShutdownWindows()
                End If
            Else
                SimpleButton_Start.Enabled = True
            End If
            SimpleButton_Done.Enabled = True
        End Try
    End Sub

    Private Sub SimpleButton_Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton_Done.Click
        Me.Close()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    Private Function GetFontsFolder() As Boolean
        Dim result As Int32 = NativeMethods.S_FALSE
        Log("Getting the Windows Fonts folder")
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' Mono has no shell32: its Fonts folder is the user's font folder (~/.fonts).
            m_FontPath.Clear().Append(Environment.GetFolderPath(Environment.SpecialFolder.Fonts))
            result = NativeMethods.S_OK
        Else
            result = NativeMethods.SHGetFolderPath(IntPtr.Zero, NativeMethods.FONTS_FOLDER, IntPtr.Zero, 0, m_FontPath)
        End If
        ' A result of S_FALSE aborts the whole run through an exception that the Start handler
        ' catches and shows.
        If result = NativeMethods.S_FALSE Then
            Log("  Cannot obtain the Windows Fonts folder location")
            Throw New ApplicationException("Cannot obtain the Windows Fonts folder location")
        End If
        Log("  Fonts folder location is " & m_FontPath.ToString())
        Return True
    End Function

    Private Function RemoveInstalledFont() As Boolean
        Log("Attempting to remove the installed DejaVu Sans font")
        ' With m_FontPath "C:\Windows\Fonts", this gives "C:\Windows\Fonts\DejaVuSans.ttf".
        Dim fileName As String = String.Format("{0}\{1}", m_FontPath, DEJAVUSANTTF)
        Log("  File to remove is " & fileName)
        If System.IO.File.Exists(fileName) Then
            Log("  Font is installed, attempting to remove")
            Dim Result As Int32 = 0
            Try
                ' RemoveFontResource unregisters the font from GDI. A zero result is only logged,
                ' and deletion is still attempted.
                Result = NativeMethods.RemoveFontResourceA(fileName)
            Catch ex As EntryPointNotFoundException
                ' Mono maps gdi32 to libgdiplus, which has no RemoveFontResource; the file delete below does the work.
            End Try
            Log("  Result = " & Result)
            If Result = 0 Then
                Log("  Failed to remove the font using standard Windows API.")
            End If
            ' The file is checked again before deleting. File.Delete throws if the file is in use
            ' or access is denied, and that exception propagates to the Start handler.
            If System.IO.File.Exists(fileName) Then
                Log("  Attempting to delete the physical font file.")
                System.IO.File.Delete(fileName)
                Log("  File deleted successfully")
            End If
        Else
            Log("  Font is not installed")
        End If
        ' Failure is signalled only by an exception, which bypasses the image update in the Start
        ' handler.
        Return True
    End Function

    Private Function RemoveRegistrySettings() As Boolean
        Log("Cleaning up Registry")
        ' Each of the three deletions has its own Try, so a missing key or value is only logged
        ' and the next deletion still runs. Only ArgumentException is caught, so errors such as
        ' lacking rights to HKLM propagate to the Start handler.
        Try
            Log("  Attempting to remove SOFTWARE\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Components\C19E5916DF622F5201F360E818AC6889")
            'Deletes a sub key and any child subkeys recursively.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Components\C19E5916DF622F5201F360E818AC6889")
            Log("  Removed")
        Catch ex As ArgumentException
            Log("  Key SOFTWARE\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Components\C19E5916DF622F5201F360E818AC6889 does not exist")
        End Try
        Try
            Log("  Attempting to remove SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts\DejaVu Sans (TrueType)")
            ' OpenSubKey returns Nothing for a missing key. Throwing ArgumentException sends that
            ' case to the same log line as DeleteValue, which throws ArgumentException when the
            ' value is absent because throwOnMissingValue is True.
            Using RegKey_Fonts As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts", True)
                If RegKey_Fonts Is Nothing Then
                    Throw New ArgumentException("Key does not exist")
                End If
                RegKey_Fonts.DeleteValue("DejaVu Sans (TrueType)", True)
            End Using
            Log("  Removed")
        Catch ex As ArgumentException
            Log("  Key HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts\DejaVu Sans (TrueType) does not exist")
        End Try
        Try
            Log("  Attempting to remove SOFTWARE\Wow6432Node\Microsoft\Windows NT\CurrentVersion\Fonts\DejaVu Sans (TrueType)")
            ' This is the same deletion under Wow6432Node, the registry view that 32-bit processes
            ' use on 64-bit Windows. Where that key is absent, the case is only logged.
            Using RegKey_Fonts As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Microsoft\Windows NT\CurrentVersion\Fonts", True)
                If RegKey_Fonts Is Nothing Then
                    Throw New ArgumentException("Key does not exist")
                End If
                RegKey_Fonts.DeleteValue("DejaVu Sans (TrueType)", True)
            End Using
            Log("  Removed")
        Catch ex As ArgumentException
            Log("  Key SOFTWARE\Wow6432Node\Microsoft\Windows NT\CurrentVersion\Fonts\DejaVu Sans (TrueType) does not exist")
        End Try
        Log("Registry cleaned")
        Return True
    End Function

    Private Sub Log(ByVal [Message] As String)
        ' Each message is appended with CRLF, and the caret is moved to the end so the newest line
        ' scrolls into view. Refresh repaints immediately because the click handler holds the UI
        ' thread.
        MemoEdit1.Text += Message + vbCrLf
        MemoEdit1.SelectionStart = MemoEdit1.Text.Length
        MemoEdit1.ScrollToCaret()
        MemoEdit1.Refresh()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    Private Shared Sub ShutdownWindows()
        Dim objOut As ManagementBaseObject = Nothing
        ' The Win32_OperatingSystem class is loaded with privileges enabled, which a reboot
        ' request needs. Win32Shutdown is then invoked with the parameter object on each returned
        ' operating system instance.
        With New ManagementClass("Win32_OperatingSystem")
            .Get()
            .Scope.Options.EnablePrivileges = True
            Dim objParameters As ManagementBaseObject = .GetMethodParameters("Win32Shutdown")

            'Flags: 2 = Reboot
            objParameters("Flags") = "2"
            objParameters("Reserved") = "0"
            For Each objClasE As ManagementObject In .GetInstances()
                objOut = objClasE.InvokeMethod("Win32Shutdown", objParameters, Nothing)
            Next
        End With
    End Sub
    '-----------------------------------------------------------------------------------------------------
End Class
