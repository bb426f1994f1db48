Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit

Public Class FormMainTests

    ''' <summary>
    ''' Registry key in which font files are listed under their display names.
    ''' </summary>
    Private Const FontsKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Fonts"

    <Fact>
    Public Sub Start_RemovesTheFontFileAndItsRegistryValue()
        ' Runs only against the temporary home and registry from test.runsettings.
        Assert.Equal("/tmp/HotFix0001.Tests/registry", Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"))
        Dim font As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "DejaVuSans.ttf")
        ' Guards that the Fonts folder lies in the test's temporary home, so no real font file is
        ' removed.
        Assert.StartsWith("/tmp/HotFix0001.Tests/home/", font)
        Directory.CreateDirectory(Path.GetDirectoryName(font))
        ' An empty file is enough: the test checks only that it is gone.
        File.WriteAllText(font, "")
        ' CreateSubKey opens the key, or creates it in the test registry.
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(FontsKey)
            key.SetValue("DejaVu Sans (TrueType)", "DejaVuSans.ttf")
        End Using

        Using form As New HotFix0001.FormMain()
            form.Show()
            ' Closes the restart question (answering it other than Yes), so nothing ever reboots.
            Using closer As New Timer With {.Interval = 500}
                ' Every 500 ms, closes each open form except the main one; it runs while the click
                ' below is still inside its own message loops.
                AddHandler closer.Tick, Sub()
                                            For Each other As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                                other.Close()
                                            Next
                                        End Sub
                closer.Start()
                ' The start button is a non-public property of the form, so it is read through
                ' reflection.
                Dim start As Button = CType(form.GetType().GetProperty("SimpleButton_Start", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Button)
                start.PerformClick()
            End Using
        End Using

        ' After the click returns, both the file and its registry value must be gone.
        Assert.False(File.Exists(font))
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(FontsKey)
            Assert.Null(key.GetValue("DejaVu Sans (TrueType)"))
        End Using
    End Sub

End Class
