Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Menu jobs of the main window, clicked through FormMain's own bar items.
''' </summary>
<Collection("Main window")>
Public Class MenuJobTests

    Private ReadOnly m_Host As MainWindowHost

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
    End Sub

    <Fact>
    Public Sub JobManagerOpensTheJobList()
        Assert.IsType(Of JobManager.User_Interface.DialogJobManager)(m_Host.ClickAndCatchDialog(m_Host.Main.BarButtonItem_JobManager))
    End Sub

    <Fact>
    Public Sub UsersOpensTheUserEditor()
        Assert.IsType(Of MXTool.DialogUserEditor)(m_Host.ClickAndCatchDialog(m_Host.Main.BarButtonItem_User))
    End Sub

End Class
