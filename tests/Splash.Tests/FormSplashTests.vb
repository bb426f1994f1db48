Imports System.CodeDom.Compiler
Imports System.IO
Imports Microsoft.CSharp
Imports Xunit

Public Class FormSplashTests

    <Fact>
    Public Sub Splash_StartsMXBusinessFromItsFolderAndEnds()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "Splash.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' An MXBusiness.exe that leaves a mark and exits.
        Dim mx = New CSharpCodeProvider().CompileAssemblyFromSource(New CompilerParameters With {.GenerateExecutable = True, .OutputAssembly = Path.Combine(folder, "MXBusiness.exe")},
                                                                    "class P { static void Main() { System.IO.File.WriteAllText(""started"", """"); } }")
        Assert.False(mx.Errors.HasErrors)

        Using splash As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Splash.exe") & """") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Dim ended As Boolean = splash.WaitForExit(20000)
            If Not ended Then splash.Kill()
            Assert.True(ended)
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "started")))
    End Sub

End Class
