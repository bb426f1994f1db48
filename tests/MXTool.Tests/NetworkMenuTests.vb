Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports JobManager.DB
Imports Xunit

''' <summary>
''' Network, communication and totals jobs of the main window, clicked through FormMain's own bar
''' items with a project open. Each test creates what it needs (project, store, scale at 127.0.0.1)
''' through the program's code; the project, stores, scales and roles it made are removed again.
''' </summary>
<Collection("Main window")>
Public Class NetworkMenuTests
    Implements IDisposable

    Private ReadOnly m_Host As MainWindowHost
    ''' <summary>
    ''' Created in the constructor and removed in Dispose; xUnit builds a new instance of this class
    ''' for each test, so every test works on a project of its own.
    ''' </summary>
    Private ReadOnly m_Project As MXTool.Project
    ''' <summary>
    ''' Text of each message box and exception dialog that Click closed, in the order they showed.
    ''' It starts empty for each test, so asserts such as Assert.Empty or a one-item Assert.Equal
    ''' see only what that test produced.
    ''' </summary>
    Private ReadOnly m_Messages As New List(Of String)
    ''' <summary>
    ''' Dialogs handed to Later, which close themselves once their delayed action has run. Click
    ''' must not close them after Answer returns, or the action would find its dialog gone.
    ''' </summary>
    Private ReadOnly m_Later As New HashSet(Of Form)

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        ' Now.Ticks gives each test's project a different name, so a project left by an earlier
        ' test does not clash with this one.
        m_Project = MXTool.Globals.ScaleProjects.Create("Network " & Now.Ticks, "XM Series", "9.1.0.0", False, "Network", False, "")
        ' Makes the project current and open and docks the Product Editor, as the program's start
        ' does, before any bar item is clicked.
        Host.Open(m_Project)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete functions are given the database of the project's first design.
        Dim IMDb As MXDatabase = m_Project.DatabaseDesigns(0).Database
        ' Deletes every network scale in the database, not just the ones this test made. The next
        ' test's Single() calls therefore start from none.
        For Each NS As NetworkScale In SQLCEDatabaseFunctions.GetNetworkScales(False, False)
            SQLCEDatabaseFunctions.DeleteNetworkScale(NS, IMDb)
        Next
        ' Store 0 is the default store and is kept; every other store goes. The next test
        ' therefore starts with one store, which BandManagementSavesTheStores and
        ' NetworkCentreAddsAStoreAndAScale rely on when they count two.
        For Each Store As StoreObject In SQLCEDatabaseFunctions.GetStores(Nothing).Where(Function(s) s.ID <> 0)
            SQLCEDatabaseFunctions.DeleteStore(Store, IMDb)
        Next
        ' The project was made current by Host.Open, so closing the current project closes this
        ' one before ScaleProjects deletes it.
        MXTool.ProjectFunctions.CloseCurrentProject(True)
        MXTool.Globals.ScaleProjects.Delete(m_Project, False)
    End Sub

    ''' <summary>
    ''' Clicks the item; each modal form it opens on this thread is handed to Answer once (message
    ''' boxes and exception dialogs are closed, their text kept in m_Messages; other forms are closed
    ''' after Answer, except the transfer wizard, file dialogs and those answered Later, which close themselves).
    ''' </summary>
    Private Sub Click(ByVal Item As DevExpress.XtraBars.BarItem, ByVal Answer As Action(Of Form))
        ' A form stays in OpenForms across several ticks; Seen makes sure Answer is called at most
        ' once for each form.
        Dim Seen As New HashSet(Of Form)
        ' A Forms timer ticks on this thread's message loop, which the modal dialog's own loop
        ' keeps running while PerformClick is blocked inside ShowDialog. That is how the handler
        ' reaches dialogs the click opened.
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick,
            Sub()
                ' Only modal forms owned by this thread are handled; forms made on other threads
                ' report InvokeRequired and are passed over. ToList takes a copy, so closing a
                ' form inside the loop does not change the sequence being walked.
                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not x.InvokeRequired AndAlso Not Seen.Contains(x)).ToList()
                    Seen.Add(f)
                    ' Mono's message box form keeps its text in the private field msgbox_text,
                    ' which is read by reflection.
                    If f.GetType().Name = "MessageBoxForm" Then
                        m_Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                        f.Close()
                    ElseIf TypeOf f Is GalleNix.DialogException Then
                        ' The exception dialog's first LabelControl holds the exception's message.
                        ' LoadAlertDetailsShowsTheStoredException expects exactly that text.
                        m_Messages.Add(MainWindowHost.AllControls(f).OfType(Of DevExpress.XtraEditors.LabelControl).First().Text)
                        f.Close()
                    ElseIf TypeOf f IsNot GalleNix.DialogPleaseWait Then
                        Answer(f)
                        ' After Answer, the form is closed unless one of these holds: it is the
                        ' transfer wizard, which RunWizard closes; it is a form whose type is
                        ' nested in CommonDialog, which ChooseFile presses until it closes; it is
                        ' one handed to Later; or it is already hidden.
                        If TypeOf f IsNot MXTool.DialogDataTransferWizard AndAlso f.GetType().DeclaringType IsNot GetType(CommonDialog) AndAlso Not m_Later.Contains(f) AndAlso f.Visible Then f.Close()
                    End If
                Next
            End Sub
        ' The watcher starts before the click because PerformClick only returns once the modal
        ' dialogs it opened have closed. It stops afterwards so that it cannot answer forms of a
        ' later step.
        Watch.Start()
        Item.PerformClick()
        Watch.Stop()
    End Sub

    ''' <summary>
    ''' Presses the first button whose caption matches exactly. If there is none, First throws and
    ''' the test fails there.
    ''' </summary>
    Private Shared Sub Press(ByVal Dialog As Form, ByVal Caption As String)
        MainWindowHost.AllControls(Dialog).OfType(Of Button).First(Function(b) b.Text = Caption).PerformClick()
    End Sub

    ''' <summary>
    ''' In the Network Centre: a new store, and a scale at 127.0.0.1 as a scan finds it (with its serial
    ''' number) in the default store (ID 0), the one store communications may use without the multi-store licence.
    ''' </summary>
    Private Function AddStoreAndScale() As NetworkScale
        ' The scale as a scan would report it, including the serial number NET-1 that Collect
        ' Totals needs. RemotePort 5900 is what NetworkCentreRemoteControlStartsTheScalesViewer
        ' expects in the viewer's log.
        Dim Scale As New NetworkScale With {.NetworkType = "XM Series", .NetworkVersion = "9.1", .NetworkDescripion = "Deli", .ScaleAddress = "127.0.0.1",
            .ScalePort = 3001, .RemotePort = 5900, .Platform = "XT", .SerialNumber = "NET-1", .ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, .Enabled = True, .CollectTotals = True}
        ' In the Centre, Add Store makes the second store. CreateDetectedScales then adds the
        ' scale to the store given as its third argument, here 0; NetworkCentreAddsAStoreAndAScale
        ' checks this through StoreID 0.
        Click(m_Host.Main.BarButtonItem_Network,
              Sub(f)
                  Dim Centre = CType(f, Database_Editor.DialogNetworkEditor)
                  Press(Centre, "Add Store")
                  Centre.CreateDetectedScales(New List(Of NetworkScale) From {Scale}, True, 0, True)
              End Sub)
        ' Dispose of the previous test removed all scales, so Single returns the one just added
        ' and throws if the Centre saved none or more than one.
        Return SQLCEDatabaseFunctions.GetNetworkScales(False, False).Single()
    End Function

    <Fact>
    Public Sub NetworkCentreAddsAStoreAndAScale()
        Dim Scale As NetworkScale = AddStoreAndScale()
        Assert.Equal({"127.0.0.1", "NET-1", "XM Series"}, {Scale.ScaleAddress, Scale.SerialNumber, Scale.NetworkType})
        ' The default store plus the one that Add Store made.
        Assert.Equal(2, SQLCEDatabaseFunctions.GetStores(Nothing).Count)
        Assert.Equal(0L, Scale.StoreID)
    End Sub

    ''' <summary>Adds a scale in the Network Centre (unless Add is False), edits it in the Centre's property grid as Edit does, and saves it.</summary>
    Private Sub EditNewScaleInNetworkCentre(ByVal Edit As Action(Of NetworkScale), Optional ByVal Add As Boolean = True)
        Click(m_Host.Main.BarButtonItem_Network,
              Sub(f)
                  ' With Add False, the scale saved by an earlier call is edited instead of a new
                  ' one being made.
                  If Add Then Press(f, "Add Scale")
                  ' The scale's node is the first child of the first child of the store node keyed
                  ' "0"; its Tag is the NetworkScale the Centre edits.
                  Dim Node As TreeNode = CType(f, Database_Editor.DialogNetworkEditor).Nodes("0").Nodes(0).Nodes(0)
                  ' Selects the node as a click would, so the Centre is working on this scale when
                  ' Save is pressed.
                  Node.TreeView.SelectedNode = Node
                  ' Edit changes the object held in the node's Tag, the same object the Centre
                  ' saves.
                  Edit(CType(Node.Tag, NetworkScale))
                  Press(f, "Save")
              End Sub)
    End Sub

    <Fact>
    Public Sub NetworkCentreSavesAnEditedScaleAsThatScale()
        EditNewScaleInNetworkCentre(Sub(NS)
                                        NS.ScaleDescription = "Butcher"
                                        NS.ScaleAddress = "127.0.0.2"
                                        NS.ScalePort = 3002
                                        NS.NetworkDescripion = "Meat"
                                    End Sub)
        ' Single proves that Save updated the scale added by Add Scale rather than storing a
        ' second one.
        Dim Scale As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScales(False, False).Single()
        Assert.Equal({"Butcher", "127.0.0.2:3002", "Meat"}, {Scale.ScaleDescription, Scale.ScaleAddressWithPort, Scale.NetworkDescripion})
    End Sub

    ''' <summary>
    ''' Collect Totals sets aside scales without a serial number (detection gives none): one typed in the Network Centre is kept, and the
    ''' job is built for the scale; the serial number, address and descriptions corrected and saved again are there when the Centre is reopened.
    ''' </summary>
    <Fact>
    Public Sub NetworkCentreKeepsATypedSerialNumberAndCollectTotalsBuildsItsJob()
        ' The Collect Totals job below needs the driver's run folders and ports.
        StartDriver()
        EditNewScaleInNetworkCentre(Sub(NS)
                                        NS.SerialNumber = "NET-2"
                                        NS.NetworkDescripion = "Bakery"
                                    End Sub)
        Dim Scale As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScales(False, False).Single()
        Assert.Equal({"NET-2", "Bakery"}, {Scale.SerialNumber, Scale.NetworkDescripion})
        ' The job reaching the driver's licence refusal shows that the scale, with its typed
        ' serial number, was not set aside.
        Click(m_Host.Main.BarButtonItem_CollectTotals, AddressOf RunWizard)
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.CollectTotals)
        ' With Add False, this edits the scale saved above, changing its serial number, address
        ' and descriptions.
        EditNewScaleInNetworkCentre(Sub(NS)
                                        NS.SerialNumber = "NET-3"
                                        NS.ScaleAddress = "127.0.0.2"
                                        NS.ScaleDescription = "Counter"
                                        NS.NetworkDescripion = "Patisserie"
                                    End Sub, False)
        ' Reopens the Centre and reads the scale from its tree, so the assert checks what the
        ' Centre loads rather than the object edited earlier.
        Click(m_Host.Main.BarButtonItem_Network, Sub(f) Scale = CType(CType(f, Database_Editor.DialogNetworkEditor).Nodes("0").Nodes(0).Nodes(0).Tag, NetworkScale))
        Assert.Equal({"NET-3", "127.0.0.2", "Counter", "Patisserie"}, {Scale.SerialNumber, Scale.ScaleAddress, Scale.ScaleDescription, Scale.NetworkDescripion})
    End Sub

    ''' <summary>Without the multi-store licence Collect Totals sets aside every scale outside the Default Store, also one that comes before a Default Store scale.</summary>
    <Fact>
    Public Sub CollectTotalsSetsAsideTheScalesOfOtherStores()
        StartDriver()
        Dim Scales = {"127.0.0.2", "127.0.0.1"}.Select(Function(Address) New NetworkScale With {.NetworkType = "XM Series", .NetworkVersion = "9.1", .NetworkDescripion = Address, .ScaleAddress = Address, .ScalePort = 3001,
            .Platform = "XT", .SerialNumber = Address, .ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, .Enabled = True, .CollectTotals = True}).ToList()
        Click(m_Host.Main.BarButtonItem_Network,
              Sub(f)
                  Press(f, "Add Store")
                  ' The first scale goes into the store just added (the highest ID); the second
                  ' goes into the default store 0. An other-store scale therefore comes before the
                  ' default-store one.
                  CType(f, Database_Editor.DialogNetworkEditor).CreateDetectedScales(Scales.Take(1).ToList(), True, SQLCEDatabaseFunctions.GetStores(Nothing).Max(Function(s) s.ID), True)
                  CType(f, Database_Editor.DialogNetworkEditor).CreateDetectedScales(Scales.Skip(1).ToList(), True, 0, True)
              End Sub)
        ' A job ending at the licence refusal shows Collect Totals went on with the default-store
        ' scale after setting the other aside.
        Click(m_Host.Main.BarButtonItem_CollectTotals, AddressOf RunWizard)
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.CollectTotals)
    End Sub

    <Fact>
    Public Sub BandManagementSavesTheStores()
        AddStoreAndScale()
        Click(m_Host.Main.BarButtonItem_BandManagement,
              Sub(f)
                  ' The grid is bound to a BindingList of the stores; the last one is the store
                  ' AddStoreAndScale added, and renaming it there changes what Save stores.
                  CType(MainWindowHost.AllControls(f).OfType(Of DevExpress.XtraGrid.GridControl).Single().DataSource, System.ComponentModel.BindingList(Of StoreObject)).Last().StoreName = "Market"
                  Press(f, "Save")
              End Sub)
        ' The default store comes first, then the renamed one.
        Assert.Equal({"Default Store", "Market"}, SQLCEDatabaseFunctions.GetStores(Nothing).Select(Function(s) s.StoreName))
    End Sub

    <Fact>
    Public Sub ScheduledTaskManagerAddsATask()
        ' The count before the click, so the test can check that exactly one task was added.
        Dim Before As Integer = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.Count()
        Click(m_Host.Main.BarButtonItem_ScheduledTaskManager, Sub(f) Press(f, "Add"))
        ' The newest task is taken to be the one with the highest ID.
        Dim Task As SCHEDULED_TASKS = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.OrderByDescending(Function(t) t.ID).First()
        Assert.Equal(Before + 1, SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.Count())
        ' A task added with no further choices is of the Collect Totals type.
        Assert.Equal(CInt(GalleNix.ScheduledTask.Type.CollectTotals), CInt(Task.TYPE))
        ' Dispose does not remove scheduled tasks, so the test deletes its own.
        SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.DeleteObject(Task)
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
    End Sub

    <Fact>
    Public Sub NetworkCentreDetectWithNoRangeFindsTheScaleOnThisMachine()
        ' Empty start and end addresses mean no range is given.
        DetectInNetworkCentre("", "")
    End Sub

    ''' <summary>A range is swept by ping, then each address that answers is asked for its scale.</summary>
    <Fact>
    Public Sub NetworkCentreDetectInARangeFindsTheScaleOnThisMachine()
        DetectInNetworkCentre("127.0.0.1", "127.0.0.2")
    End Sub

    Private Sub DetectInNetworkCentre(ByVal StartIP As String, ByVal EndIP As String)
        ' Standard output is redirected so the test can wait for the process's first line.
        Using StandIn As Process = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), "DELI 7.9.0 A1") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                ' Blocks until the process writes its first line, so detection does not start
                ' before anything is listening.
                StandIn.StandardOutput.ReadLine() ' listening
                ' Detect in the Network Centre, then Detect with the range in the dialog it opens.
                Click(m_Host.Main.BarButtonItem_Network,
                      Sub(f) Later(f, Sub()
                                          If TypeOf f Is Database_Editor.DialogDetectScales Then
                                              Dim Range = MainWindowHost.AllControls(f).OfType(Of DevExpress.XtraEditors.TextEdit).ToList()
                                              ' The dialog's first two TextEdits are taken as the
                                              ' start and end of the range; empty strings leave no
                                              ' range.
                                              Range(0).Text = StartIP
                                              Range(1).Text = EndIP
                                          End If
                                          Press(f, "Detect")
                                      End Sub))
            Finally
                ' Kill runs in Finally, so the process does not outlive a failed detection.
                StandIn.Kill()
            End Try
        End Using
        Dim Scale As NetworkScale = SQLCEDatabaseFunctions.GetNetworkScales(False, False).First()
        ' The version 7.9.0 given to the process is stored as 7.9.0.0.
        Assert.Equal({"127.0.0.1", "7.9.0.0"}, {Scale.ScaleAddress, Scale.NetworkVersion})
    End Sub

    ''' <summary>The scheduler's IPC service (at DormeTo.MXScheduler's address and binding), keeping the tasks it is asked to start.</summary>
    <System.ServiceModel.ServiceBehavior(InstanceContextMode:=System.ServiceModel.InstanceContextMode.Single, UseSynchronizationContext:=False)>
    Private Class Scheduler
        Implements GalleNix.IMXSchedulerIPC
        ''' <summary>
        ''' The service is marked InstanceContextMode.Single, so this one object serves every call
        ''' and the test reads Started from it after the host closes. UseSynchronizationContext
        ''' False lets calls run while this thread is blocked in Click. Started records each task ID
        ''' asked for, in call order.
        ''' </summary>
        Public ReadOnly Started As New List(Of Integer)
        Public Function IsBusy() As GalleNix.IsBusy Implements GalleNix.IMXSchedulerIPC.IsBusy
            ' A default IsBusy; the Execute Scheduled Task path is not given any busy state.
            Return New GalleNix.IsBusy()
        End Function
        Public Sub StartTask(taskId As Integer) Implements GalleNix.IMXSchedulerIPC.StartTask
            Started.Add(taskId)
        End Sub
        Public Function SendChanges() As Boolean? Implements GalleNix.IMXSchedulerIPC.SendChanges
            ' SendChanges reports True; AcceptChangesAndSave does nothing.
            Return True
        End Function
        Public Sub AcceptChangesAndSave() Implements GalleNix.IMXSchedulerIPC.AcceptChangesAndSave
        End Sub
    End Class

    <Fact>
    Public Sub ExecuteScheduledTaskAsksTheSchedulerToStartIt()
        Click(m_Host.Main.BarButtonItem_ScheduledTaskManager, Sub(f) Press(f, "Add"))
        Dim Task As SCHEDULED_TASKS = SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.OrderByDescending(Function(t) t.ID).First()
        ' FormMain's Load fills Utilities > Execute Scheduled Tasks with the tasks.
        GetType(MXTool.FormMain).GetMethod("SetupScheduledTasksOnMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m_Host.Main, Nothing)
        Dim Service As New Scheduler
        Using Host As New System.ServiceModel.ServiceHost(Service)
            ' The endpoint address ends in this instance's long name, the address the main window
            ' calls.
            Host.AddServiceEndpoint(GetType(GalleNix.IMXSchedulerIPC), New System.ServiceModel.BasicHttpBinding(), "http://localhost:8731/MXScheduler/" & GalleNix.IniFile.GetLongInstanceName())
            ' Opened before the click, so the main window's call finds a listener.
            Host.Open()
            ' Picks the menu link whose Tag is the new task's ID. Answer does nothing, so any
            ' dialog that shows is closed or recorded by Click.
            Click(m_Host.Main.BarSubItem_ScheduledTasks.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Single(Function(l) CLng(l.Item.Tag) = Task.ID).Item, Sub(f) Return)
        End Using
        ' The task is deleted before the asserts, so a failing assert does not leave it behind.
        SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.DeleteObject(Task)
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
        ' Exactly one start request, for this task's ID.
        Assert.Equal({CInt(Task.ID)}, Service.Started)
        ' No message box or exception dialog appeared during the request.
        Assert.Empty(m_Messages)
    End Sub

    <Fact>
    Public Sub AssetInformationListsTheScales()
        AddStoreAndScale()
        Dim Listed As List(Of NetworkScale) = Nothing
        ' The grid's DataSource is the list of scales the dialog loaded.
        Click(m_Host.Main.BarButtonItem_LoadAssetInformation, Sub(f) Listed = CType(MainWindowHost.AllControls(f).OfType(Of DevExpress.XtraGrid.GridControl).Single().DataSource, List(Of NetworkScale)))
        Assert.Equal("NET-1", Listed.Single().SerialNumber)
    End Sub

    <Fact>
    Public Sub RoleEditorSavesARole()
        ' Both bar items open the role editor; each role is named after its item, so the two saves
        ' don't collide.
        For Each Item In {m_Host.Main.BarButtonItem_Role, m_Host.Main.BarButtonItem_UserRoles}
            Click(Item, Sub(f) CType(f, Database_Editor.DialogRoleEditor).SaveRole("Network " & Item.Name, {LoggedInUserRights.SecuredFunctionsEnum.NetworkCenter}))
            ' Single: the role holds exactly one secured function, the one saved.
            Assert.Equal(CInt(LoggedInUserRights.SecuredFunctionsEnum.NetworkCenter), SQLCEDatabaseFunctions.DB1Context.SECURED_FUNCTIONS_IN_ROLE.Where(Function(r) r.ROLE = "Network " & Item.Name).Single().ID)
            SQLCEDatabaseFunctions.DeleteRole("Network " & Item.Name)
        Next
    End Sub
    ''' <summary>
    ''' Shared by every test of the class in this process, so the driver is set up only once.
    ''' </summary>
    Private Shared m_DriverStarted As Boolean

    ''' <summary>What the installation and the start provide for the scale driver (mx-api stand-in): its run folders and free ports (its address is the MXAPIAddress setting).</summary>
    Friend Shared Sub StartDriver()
        ' The flag is set first, so a failure part-way through is not retried by a later test.
        If m_DriverStarted Then Exit Sub
        m_DriverStarted = True
        Directory.CreateDirectory(Driver_Adapter.Driver.RunDirFileDirectory)
        ' Copies the installed RunDir files into the driver's run folder, overwriting any left
        ' from before.
        For Each RunFile As String In Directory.GetFiles(Path.Combine(MXTool.Globals.ApplicationLocation, "Drivers", "MXAPI", "RunDir"))
            File.Copy(RunFile, Path.Combine(Driver_Adapter.Driver.RunDirFileDirectory, Path.GetFileName(RunFile)), True)
        Next
        ' Listening on port 0 lets the system pick a free loopback port, which becomes the start
        ' of the range.
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        MXSettings.Comms_PortNumberStart = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
        ' The range is inclusive: a start of 40000 gives ports 40000 to 40020, 21 in all, and each
        ' gets its own folder below.
        MXSettings.Comms_PortNumberEnd = MXSettings.Comms_PortNumberStart + 20
        For Port As Integer = MXSettings.Comms_PortNumberStart To MXSettings.Comms_PortNumberEnd
            Directory.CreateDirectory(Path.Combine(Driver_Adapter.Driver.RunDirFileDirectory, Port.ToString()))
        Next
        ' Init comes after the folders and port range are in place.
        Driver_Adapter.Driver.Init()
    End Sub

    ''' <summary>Steps the transfer wizard on from its first pages as a user pressing Next does, and closes it on its completion page.</summary>
    Private Shared Sub RunWizard(ByVal Dialog As Form)
        ' Returns at once, leaving the wizard open; Click does not close the wizard, and this
        ' timer steps it on instead.
        Dim Wizard = CType(Dialog, MXTool.DialogDataTransferWizard)
        Dim Pages As New Timer With {.Interval = 300}
        AddHandler Pages.Tick,
            Sub()
                Dim Page = Wizard.WizardControl_Transfer.SelectedPage
                ' Once the wizard is gone, the timer stops rather than touching a disposed form.
                If Wizard.IsDisposed Then
                    Pages.Stop()
                ElseIf Page Is Wizard.CompletionWizardPage_Transfer Then
                    Pages.Stop()
                    Wizard.Close()
                ElseIf Page Is Wizard.WelcomeWizardPage_Transfer OrElse Page Is Wizard.WizardPage1_SelectData Then
                    ' Only the welcome and data-selection pages are stepped on; on other pages the
                    ' timer waits for the wizard to move by itself.
                    Wizard.WizardControl_Transfer.SetNextPage()
                End If
            End Sub
        Pages.Start()
    End Sub

    ''' <summary>The last job: its type, and its first instruction's response carries the driver's licence refusal.</summary>
    Friend Shared Sub AssertLicenceRefusal(ByVal Type As JobManager.JobBuilder.CommunicationsTypeEnum)
        ' Jobs live in the communications database, so a separate context is opened on it.
        Using Context As New MXBCommsEntities(SQLCEDatabaseFunctions.ConnectionStringCommDB_Entity)
            ' The newest job by ID, with its batches and their instructions loaded through the
            ' Include path.
            Dim Job As JOB = Context.JOBs.Include("BATCHes.INSTRUCTIONs").OrderByDescending(Function(j) j.ID).First()
            ' Type and state are compared as integers against the stored columns.
            Assert.Equal({CInt(Type), CInt(JobManager.JobProcessor.JobStateEnum.ProcessedError)}, {Job.JOB_TYPE, Job.JOB_STATE})
            ' The job must hold exactly one batch; its lowest-ID instruction is read.
            Dim First As INSTRUCTION = Job.BATCHes.Single().INSTRUCTIONs.OrderBy(Function(i) i.ID).First()
            ' The stored response is deserialized into the driver's Response object.
            Dim Response = CType(GalleNix.Common.DeserializeObject(JobManager.Common.readResponse(First, True)), Driver_Adapter.Response)
            Assert.Contains("FailedToLicenseDriverException", Response.ResponseError.Description)
        End Using
    End Sub

    <Fact>
    Public Sub CollectTotalsClosesTheRemoteControlSessionsAndEndsAtTheLicenceRefusal()
        AddStoreAndScale()
        StartDriver()
        ' An XS scale's remote control left open: communications ask to close it before they go on. Its first poll of
        ' the display would find no XS scale here and close it: the poll is held once the window has started it, as a
        ' scale that answers keeps the window open.
        MXTool.EditorManager.StartRemoteControl("XS", "127.0.0.1", 0, "", "", 0)
        ' Single: exactly one remote-control window must be open.
        Dim Remote As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Name = "RemoteControlXs")
        ' The window's private poll timer, read by reflection.
        Dim Poll = CType(Remote.GetType().GetField("timer1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Remote), Timer)
        Dim Started As Date = Now
        ' Pumps messages for at most 10 seconds, until the window has started its poll or has
        ' closed.
        Do Until Poll.Enabled OrElse Remote.IsDisposed OrElse (Now - Started).TotalSeconds > 10
            Application.DoEvents()
        Loop
        ' Holding the poll keeps the window open until communications ask to close it.
        Poll.Enabled = False
        Click(m_Host.Main.BarButtonItem_CollectTotals, AddressOf RunWizard)
        ' Collect Totals closed the remote-control window before going on.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Name = "RemoteControlXs")
        ' The messages are joined into the failure text, so a failed assert shows what appeared.
        Assert.True(m_Messages.Any(Function(m) m.StartsWith("Remote control sessions are currently active")) AndAlso Not m_Messages.Any(Function(m) m.StartsWith("Failed to stop")), String.Join(" / ", m_Messages))
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.CollectTotals)
    End Sub

    <Fact>
    Public Sub RestoreScaleDataEndsAtTheLicenceRefusal()
        AddStoreAndScale()
        StartDriver()
        Click(m_Host.Main.BarButtonItem_Send, AddressOf RunWizard)
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.Send)
    End Sub

    <Fact>
    Public Sub SendChangesEndsAtTheLicenceRefusal()
        AddStoreAndScale()
        StartDriver()
        ' A department record saved to the project gives Send Changes something to send.
        m_Project.Database.GetDepartmentTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"DESC", "Fruit"}})
        m_Project.Database.Save(False)
        Click(m_Host.Main.BarButtonItem_SendChanges, AddressOf RunWizard)
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.SendChanges)
    End Sub

    <Fact>
    Public Sub SendUnderTheXsOnlyLicenceShowsItsMessageWithItsBlankLine()
        ' The start's last licence check (46, XS scales only), refused, leaves its feature code: Send to this XM Series project is refused.
        Dim FeatureCode As String = GalleNix.GlobalLicenseDetails.FeatureCode
        ' The feature code is restored in Finally, so later tests see the original value.
        GalleNix.GlobalLicenseDetails.FeatureCode = "46"
        Try
            ' The refusal shows only a message box, which Click records and closes.
            Click(m_Host.Main.BarButtonItem_Send, Sub(f) Return)
        Finally
            GalleNix.GlobalLicenseDetails.FeatureCode = FeatureCode
        End Try
        ' The two sentences are separated by two CrLf pairs, giving a blank line.
        Assert.Equal({"The application is currently licensed for XS scales only, therefore communications to other scale types is not allowed." & vbCrLf & vbCrLf &
                      "To enable communications to other scale types please contact your sales representative to purchase an upgrade."}, m_Messages)
    End Sub

    <Fact>
    Public Sub ImportFailedTotalsImportsNone()
        AddStoreAndScale()
        ' With no failed totals stored, the job reports success and imports nothing.
        Click(m_Host.Main.BarButtonItem_ImportFailedTotals, Sub(f) Return)
        Assert.Equal({"Failed totals have been imported."}, m_Messages)
    End Sub
    ''' <summary>Runs SQL with @Date (the totals' collection day) against the project data and returns the first value.</summary>
    Private Shared Function Query(ByVal Sql As String) As Object
        ' Connects straight to the project data database with SqlClient.
        Using Connection As New SqlClient.SqlConnection(SQLCEDatabaseFunctions.ConnectionStringDataDB)
            Connection.Open()
            Using Command As New SqlClient.SqlCommand(Sql, Connection)
                ' Every query gets the same day as @Date, so the rows AddTotals inserts match the
                ' filter in TotalsCount.
                Command.Parameters.AddWithValue("@Date", New Date(2026, 12, 1))
                ' For a batch of DELETE and INSERT statements there is no result row, and
                ' ExecuteScalar returns Nothing.
                Return Command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Department 77's totals of one day on network 1, as a collection from the scale leaves them.</summary>
    Private Sub AddTotals()
        AddStoreAndScale()
        ' The deletes come first, so rows left by a failed earlier run don't cause duplicates. One
        ' DTOT row is then added for department 77 on network 1.
        Query("DELETE FROM DTOT WHERE DID = 77; DELETE FROM DEPT WHERE DID = 77; INSERT INTO DEPT (DID, [DESC]) VALUES (77, 'Fish'); INSERT INTO DTOT (DID, COLLECT_DATE, NETID, RC, RA) VALUES (77, @Date, 1, 3, 12.5)")
    End Sub

    Private Shared Function TotalsCount() As Integer
        ' Counts department 77's rows for that day: 1 after AddTotals, 0 once archived, 1 again
        ' once restored.
        Return CInt(Query("SELECT COUNT(*) FROM DTOT WHERE DID = 77 AND COLLECT_DATE = @Date"))
    End Function

    ''' <summary>
    ''' Answers a file dialog (Mono's own form) with this file, as a user typing the name and pressing
    ''' Save or Open until it closes (Mono's Open dialog may take a typed path only once its list is filled).
    ''' </summary>
    Private Shared Sub ChooseFile(ByVal Dialog As Form, ByVal Filename As String)
        ' Repeats every 300 ms until the dialog is gone or hidden, since one press may not be
        ' taken.
        Dim Again As New Timer With {.Interval = 300}
        AddHandler Again.Tick,
            Sub()
                If Dialog.IsDisposed OrElse Not Dialog.Visible Then
                    Again.Stop()
                Else
                    ' The first editable combo box is taken as the file name box.
                    MainWindowHost.AllControls(Dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Filename
                    MainWindowHost.AllControls(Dialog).OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                End If
            End Sub
        Again.Start()
    End Sub

    <Fact>
    Public Sub ExportTotalsToCSVWritesTheTotals()
        AddTotals()
        ' A new folder, so the only DTOT file in it is the one this export wrote.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "totals-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        ' Preset so that the folder dialog, answered with OK, returns this folder.
        m_Host.Main.FolderBrowserDialog_Export.SelectedPath = Folder
        Click(m_Host.Main.BarButtonItem_ExportTotalsToCSV, Sub(f) Press(f, "OK"))
        Dim Exported As String = File.ReadAllText(Directory.GetFiles(Folder).Single(Function(n) n.Contains("DTOT")))
        ' Clean-up runs before the asserts, so a failing assert leaves no folder or rows behind.
        Directory.Delete(Folder, True)
        Query("DELETE FROM DTOT WHERE DID = 77; DELETE FROM DEPT WHERE DID = 77")
        Assert.Contains("77", Exported)
        Assert.Contains("12.5", Exported)
    End Sub

    <Fact>
    Public Sub ArchiveTotalsAndRestoreTheArchive()
        AddTotals()
        Dim Archive As String = Path.Combine(Path.GetTempPath(), "totals-" & Guid.NewGuid().ToString("N") & ".mta")
        m_Host.Main.SaveFileDialog_Archive.InitialDirectory = Path.GetTempPath()
        m_Host.Main.OpenFileDialog_Archive.InitialDirectory = Path.GetTempPath()
        ' The admin confirmation and the date-range dialog are answered OK; the remaining form is
        ' taken to be the save dialog, which is given the archive's path.
        Click(m_Host.Main.BarButtonItem_ArchiveTotals, Sub(f) If TypeOf f Is Database_Editor.DialogConfirmAdminAction OrElse TypeOf f Is Database_Editor.DialogDateRangeSelector Then Press(f, "OK") Else ChooseFile(f, Archive))
        Assert.True(File.Exists(Archive))
        ' Archiving removed the row from the database.
        Assert.Equal(0, TotalsCount())
        ' The open dialog is given the same archive, which restores the row.
        Click(m_Host.Main.BarButtonItem_RestoreArchive, Sub(f) ChooseFile(f, Archive))
        File.Delete(Archive)
        Assert.Equal(1, TotalsCount())
        Query("DELETE FROM DTOT WHERE DID = 77; DELETE FROM DEPT WHERE DID = 77")
    End Sub
    <Fact>
    Public Sub LoadAlertDetailsShowsTheStoredException()
        ' The exception is saved with the program's own binary writer, as a stored alert detail
        ' is.
        Dim Saved As String = Path.Combine(Path.GetTempPath(), "alert-" & Guid.NewGuid().ToString("N") & ".mex")
        Dim Failure As Object = New ApplicationException("Scale 127.0.0.1 refused the licence")
        GalleNix.Common.SaveObjectToBinaryFile(Saved, Failure)
        Click(m_Host.Main.BarButtonItem_LoadAlertDetails, Sub(f) ChooseFile(f, Saved))
        File.Delete(Saved)
        ' The exception dialog's label shows the stored exception's message.
        Assert.Equal({"Scale 127.0.0.1 refused the licence"}, m_Messages)
    End Sub

    <Fact>
    Public Sub LoadAlertDetailsRefusesAFileHoldingNoException()
        Dim Saved As String = Path.Combine(Path.GetTempPath(), "alert-" & Guid.NewGuid().ToString("N") & ".mex")
        ' A list instead of an exception; loading it ends in the corrupt-file message.
        Dim Other As Object = New List(Of String) From {"Scale 127.0.0.1"}
        GalleNix.Common.SaveObjectToBinaryFile(Saved, Other)
        Click(m_Host.Main.BarButtonItem_LoadAlertDetails, Sub(f) ChooseFile(f, Saved))
        File.Delete(Saved)
        Assert.Equal({"The file seems to be corrupt!"}, m_Messages)
    End Sub

    <Fact>
    Public Sub AlertsPopupAcknowledgesAllTheAlerts()
        ' Two alerts as the scheduler stores them; FormMain's load applies the user's rights, which fill the alerts popup.
        For Each Message As String In {"Backup Database failed", "Collect Totals failed"}
            ' Both alerts are stored the same way and differ only in message.
            SQLCEDatabaseFunctions.AddAlert(New MXAlert("Scheduler", MXAlert.AlertTypeEnum.InvalidLicense, Message, GalleNix.ScheduledTask.Type.BackupDatabase, Nothing), Nothing)
        Next
        ' ApplyUserRights, which FormMain's load runs, is invoked by reflection to fill the alerts
        ' popup.
        GetType(MXTool.FormMain).GetMethod("ApplyUserRights", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m_Host.Main, Nothing)
        m_Host.Main.BarButtonItem_Alerts.PerformClick()
        ' The popup's parent is the control that shows it on screen.
        Dim Popup As Control = m_Host.Main.PopupControlContainer_Alerts.Parent
        Dim Acknowledge As Button = MainWindowHost.AllControls(Popup).OfType(Of Button).Single(Function(b) b.Text = "Acknowledge All")
        ' The screen rectangle of the window that holds the popup; the alert list and the button
        ' must lie fully inside it.
        Dim Shown = Popup.TopLevelControl.RectangleToScreen(Popup.TopLevelControl.ClientRectangle)
        For Each Part As Control In {m_Host.Main.MXFlowLayoutPanel_Alerts, Acknowledge}
            Assert.True(Shown.Contains(Part.RectangleToScreen(Part.ClientRectangle)), Part.Text & Part.Name & " is out of view")
        Next
        ' A click of the mouse (the button takes no focus, so PerformClick does nothing), answered Yes.
        MainWindowHost.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Acknowledge, {EventArgs.Empty}), Sub(f) f.DialogResult = DialogResult.Yes, m_Messages)
        ' The confirmation text is checked as shown.
        Assert.Equal({"Are you sure you want to acknowledge all alerts, doing so will remove them permanantly are you sure?"}, m_Messages)
        Assert.Empty(SQLCEDatabaseFunctions.GetAlerts(False))
        ' With no alerts left, the Alerts item is disabled.
        Assert.False(m_Host.Main.BarButtonItem_Alerts.Enabled)
    End Sub

    <Fact>
    Public Sub NetworkCentreRemoteControlStartsTheScalesViewer()
        ' The viewer's log is deleted first, so a log from an earlier run cannot pass the wait
        ' below.
        Dim Log As String = Path.Combine(MXTool.Globals.ApplicationLocation, "Drivers", "Remote Control", "Remote Control Drivers", "vnc", "tvnviewer.log")
        File.Delete(Log)
        AddStoreAndScale()
        Click(m_Host.Main.BarButtonItem_Network,
              Sub(f)
                  ' Here the store node is taken by index rather than by key.
                  Dim Scale As TreeNode = CType(f, Database_Editor.DialogNetworkEditor).Nodes(0).Nodes(0).Nodes(0)
                  Scale.TreeView.SelectedNode = Scale
                  Press(f, "Remote Control")
              End Sub)
        ' Polls up to 100 times at 100 ms, about 10 seconds, for the log to appear.
        For i As Integer = 1 To 100
            If File.Exists(Log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Host and port are on consecutive lines; the port is the scale's RemotePort 5900.
        Assert.Contains("host=127.0.0.1" & Environment.NewLine & "port=5900", File.ReadAllText(Log))
    End Sub

    ''' <summary>Runs Action on the dialog a moment later, outside the watcher (for a button that opens further dialogs), then closes it.</summary>
    Private Sub Later(ByVal Dialog As Form, ByVal Action As Action)
        ' Added inside Answer, before Click checks m_Later, so Click leaves this dialog open.
        m_Later.Add(Dialog)
        Dim Wait As New Timer With {.Interval = 300}
        AddHandler Wait.Tick,
            Sub()
                ' Stopped first, so the action runs only once even when it opens modal dialogs
                ' that keep the message loop turning.
                Wait.Stop()
                ' Dialogs the action opens are still answered by Click's watcher, which runs until
                ' the bar item's click returns.
                Action()
                ' Closes the dialog itself once the action returns, since Click skipped it.
                Dialog.Close()
            End Sub
        Wait.Start()
    End Sub

    <Fact>
    Public Sub NetworkCentreCollectTotalsEndsAtTheLicenceRefusal()
        AddStoreAndScale()
        StartDriver()
        Click(m_Host.Main.BarButtonItem_Network,
              Sub(f)
                  ' The Centre's Collect Totals opens the transfer wizard inside the Centre, and
                  ' Click hands it to this same Answer.
                  If TypeOf f Is MXTool.DialogDataTransferWizard Then
                      RunWizard(f)
                  Else
                      Dim Scale As TreeNode = CType(f, Database_Editor.DialogNetworkEditor).Nodes(0).Nodes(0).Nodes(0)
                      Scale.TreeView.SelectedNode = Scale
                      ' Pressed through Later, because the press opens the wizard.
                      Later(f, Sub() Press(f, "Collect Totals"))
                  End If
              End Sub)
        AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.CollectTotals)
    End Sub

End Class
