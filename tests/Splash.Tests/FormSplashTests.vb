Imports System.CodeDom.Compiler
Imports System.IO
Imports Microsoft.CSharp
Imports Xunit

Public Class FormSplashTests

    <Fact>
    Public Sub Splash_StartsMXBusinessFromItsFolderAndEnds()
        ' The GUID in "N" form gives each run its own empty folder, so a "started" file left by an
        ' earlier run cannot satisfy the final check.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "Splash.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' An MXBusiness.exe that leaves a mark and exits.
        Dim mx = New CSharpCodeProvider().CompileAssemblyFromSource(New CompilerParameters With {.GenerateExecutable = True, .OutputAssembly = Path.Combine(folder, "MXBusiness.exe")},
                                                                    "class P { static void Main() { System.IO.File.WriteAllText(""started"", """"); } }")
        ' The stub writes "started" relative to its current directory, so the mark lands in the
        ' folder only if the splash runs it from there.
        Assert.False(mx.Errors.HasErrors)

        Using splash As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Splash.exe") & """") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Dim ended As Boolean = splash.WaitForExit(20000)
            ' Killing on timeout before asserting keeps a hung splash from outliving a failed
            ' test.
            If Not ended Then splash.Kill()
            Assert.True(ended)
        End Using
        ' The mark exists only if the splash actually launched the stub.
        Assert.True(File.Exists(Path.Combine(folder, "started")))
    End Sub

    <Fact>
    Public Sub Splash_ReportsWhenNoApplicationIsThere()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "Splash.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)

        ' With nothing to start, the splash waits on its error message instead of ending silently.
        Using splash As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Splash.exe") & """") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Dim ended As Boolean = splash.WaitForExit(10000)
            If Not ended Then splash.Kill()
            ' The expectation is reversed here: still running after ten seconds counts as success.
            Assert.False(ended)
        End Using
    End Sub

End Class
