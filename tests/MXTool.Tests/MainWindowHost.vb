Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Database
Imports Xunit

''' <summary>
''' The main window after the start's steps (SQL Server stand-in, language, scale driver, the administrator as
''' user; the licence stand-in refuses), for the menu job tests to click FormMain's own bar items.
''' Started once for every test class of the collection "Main window".
''' </summary>
Public Class MainWindowHost
    Implements IDisposable

    Private ReadOnly m_Server As Process
    Private ReadOnly m_Data As String = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Main As MXTool.FormMain

    Public Sub New()
        ' The addresses the program reads once from its appSettings (scale scan, scale driver) are read
        ' from this host's as from MXBusiness.exe.config, before the databases open: under Mono the test
        ' domain's configuration no longer holds them after that.
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(GetType(Asset_Scanner.ScaleScannerBase).TypeHandle)
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(GetType(Driver_Adapter.Driver).TypeHandle)
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        m_Server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")}"" {Port} ""{m_Data}""") With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        EntityFrameworkResources.ResourceResolver.Register()
        SQLCEDatabaseFunctions.ServerName = "127.0.0.1," & Port
        SQLCEDatabaseFunctions.SQLServerAuthentication = True
        SQLCEDatabaseFunctions.SQLUsername = "MXBusiness"
        SQLCEDatabaseFunctions.SQLPassword = "StandIn1"
        SQLCEDatabaseFunctions.Init(False)
        MXTool.Globals.Dialog_Exception = New GalleNix.DialogException
        MXTool.Globals.InitLanguage()
        Driver_Adapter.Driver.Init()
        LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Where(Function(u) u.ID = "admin").FirstOrDefault())
        Main = New MXTool.FormMain
    End Sub

    ''' <summary>
    ''' Opens the project as the program's start leaves it (FormMain's Load and OpenCurrentProject): the editors'
    ''' dock set, the project current and open, and the Product Editor docked by a click on its bar item.
    ''' </summary>
    Public Sub Open(ByVal Project As MXTool.Project)
        MXTool.EditorManager.SetParentDock(Main.DockPanel_Main)
        MXTool.Globals.CurrentProject = Project
        Project.Open(False)
        Main.BarButtonItem_PLUEditor.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks the item and returns the dialog it opened on this thread (closed again as soon as it
    ''' shows; a failing job's exception dialog is returned too). Remote control starts on a pool
    ''' thread and reports there that its driver isn't beside the test host: that dialog is passed over.
    ''' </summary>
    Public Function ClickAndCatchDialog(ByVal Item As DevExpress.XtraBars.BarItem) As Form
        Dim Opened As Form = Nothing
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   Opened = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not f.InvokeRequired)
                                   If Opened IsNot Nothing Then Watch.Stop() : Opened.Close()
                               End Sub
        Watch.Start()
        Item.PerformClick()
        Watch.Stop()
        Return Opened
    End Function

    ''' <summary>
    ''' Runs Click; each modal form it opens on this thread is handed to Answer once (the text of
    ''' message boxes kept in Messages, when given), then closed if Answer left it open, unless it is a KeepOpen.
    ''' </summary>
    Public Shared Sub Run(ByVal Click As Action, ByVal Answer As Action(Of Form), Optional ByVal Messages As List(Of String) = Nothing, Optional ByVal KeepOpen As Type = Nothing)
        Dim Seen As New HashSet(Of Form)
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not x.InvokeRequired AndAlso Not Seen.Contains(x)).ToList()
                    Seen.Add(f)
                    If Messages IsNot Nothing AndAlso f.GetType().Name = "MessageBoxForm" Then Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    Answer(f)
                    If f.Visible AndAlso Not (KeepOpen IsNot Nothing AndAlso KeepOpen.IsInstanceOfType(f)) Then f.Close()
                Next
            End Sub
        Watch.Start()
        Click()
        Watch.Stop()
    End Sub

    ''' <summary>A left click on a design thumbnail (its caption), as the user selects it; the forms it opens are answered as Run does.</summary>
    Public Shared Sub ClickThumbnail(ByVal Thumb As GalleNix.Thumbnail, ByVal Answer As Action(Of Form), Optional ByVal Messages As List(Of String) = Nothing, Optional ByVal KeepOpen As Type = Nothing)
        Dim Caption As Label = AllControls(Thumb).OfType(Of Label).First()
        Run(Sub() GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caption, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)}), Answer, Messages, KeepOpen)
    End Sub

    ''' <summary>
    ''' The form's controls and all theirs, depth first.
    ''' </summary>
    Public Shared Iterator Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        For Each Child As Control In Parent.Controls
            Yield Child
            For Each Grandchild As Control In AllControls(Child)
                Yield Grandchild
            Next
        Next
    End Function

    ''' <summary>
    ''' Presses the keys (a Keys value, or a string typed character by character) on the form's (or drop-down's) focused control
    ''' (on the control given where none in it has the focus, as in the main window, which the tests don't show) as
    ''' Mono's message loop hands a key on: WM_KEYDOWN through PreProcessMessage (command and dialog keys first),
    ''' then to the control, and the key's character (a typed one, or Backspace, Tab, Enter, Escape) after it to the same
    ''' control, as TranslateMessage posts it.
    ''' (Under Xvfb without a window manager no form is active, so SendKeys has no window to send to.)
    ''' </summary>
    Public Shared Sub PressKeys(ByVal Form As Control, ParamArray Strokes() As Object)
        Dim WndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Stroke As Object In Strokes
            Dim Presses = If(TypeOf Stroke Is String, CStr(Stroke).Select(Function(c) (CType(AscW(Char.ToUpperInvariant(c)), Keys), c)), {(CType(Stroke, Keys), If({Keys.Back, Keys.Tab, Keys.Enter, Keys.Escape}.Contains(CType(Stroke, Keys)), ChrW(CInt(Stroke)), ChrW(0)))})
            For Each Press In Presses
                Dim Target As Control = If(AllControls(Form).FirstOrDefault(Function(c) c.Focused), Form)
                Dim Down As Message = Message.Create(Target.Handle, &H100, CType(Press.Item1, IntPtr), IntPtr.Zero)
                If Not Target.PreProcessMessage(Down) Then
                    WndProc.Invoke(Target, {Down})
                    If Press.Item2 <> ChrW(0) Then WndProc.Invoke(Target, {Message.Create(Target.Handle, &H102, New IntPtr(AscW(Press.Item2)), IntPtr.Zero)})
                End If
                Application.DoEvents()
            Next
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        SQLCEDatabaseFunctions.Destroy()
        If Not m_Server.HasExited Then m_Server.Kill()
        m_Server.WaitForExit()
        If Directory.Exists(m_Data) Then Directory.Delete(m_Data, True)
    End Sub

End Class

<CollectionDefinition("Main window")>
Public Class MainWindowCollection
    Implements ICollectionFixture(Of MainWindowHost)
End Class
