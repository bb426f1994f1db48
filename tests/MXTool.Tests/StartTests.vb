Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports Xunit

''' <summary>
''' The SQL Server connection dialog the start shows while the server named in ConnectionSettings.xml can't be
''' reached: it keeps an incomplete SQL login open and saves a complete one for the next connection.
''' </summary>
<Collection("Main window")>
Public Class StartTests

    Public Sub New(ByVal Host As MainWindowHost)
    End Sub

    <Fact>
    Public Sub ConnectionPropertiesSaveOnlyACompleteLogin()
        Dim Settings As String = Path.Combine(MXTool.Globals.ApplicationDataLocation, "ConnectionSettings.xml")
        Dim Machine As Byte() = If(File.Exists(Settings), File.ReadAllBytes(Settings), Nothing)
        Dim Server As String = SQLCEDatabaseFunctions.ServerName
        Try
            Using Dialog As New MXTool.DialogSQLConnectionProperties
                Dialog.Show()
                Dialog.TextEdit_ServerName.EditValue = "127.0.0.1,1"
                Dialog.TextEdit_Usernane.EditValue = ""
                Dialog.DialogResult = DialogResult.OK
                Dialog.Close()
                Assert.True(Dialog.Visible)
                Assert.Equal(Server, SQLCEDatabaseFunctions.ServerName)
                Dialog.TextEdit_Usernane.EditValue = "MXBusiness"
                Dialog.DialogResult = DialogResult.OK
                Dialog.Close()
                Assert.False(Dialog.Visible)
            End Using
            Assert.Equal("127.0.0.1,1", SQLCEDatabaseFunctions.ServerName)
            Assert.Contains("<serverName>127.0.0.1,1</serverName>", File.ReadAllText(Settings))
        Finally
            SQLCEDatabaseFunctions.ServerName = Server
            If Machine Is Nothing Then File.Delete(Settings) Else File.WriteAllBytes(Settings, Machine)
        End Try
    End Sub

End Class
