Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The first-run wizard, shown over the main window as FormMain_Load shows it when no project is
''' found: each choice of its project page, clicked as a user clicks it, leads to its own step (the
''' import's file dialog, cancelled; the scan page, left by Back), and the manual choice creates a
''' project by hand (the XTRA Series it offers first) that the main window then has as its current project.
''' </summary>
<Collection("Main window")>
Public Class FirstRunTests

    Private ReadOnly m_Host As MainWindowHost

    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
    End Sub

    <Fact>
    Public Sub FirstRunWizardCreatesTheProjectTheMainWindowOpens()
        ' An empty projects folder is a first run (the machine's own folder is shared with other runs).
        Dim SavedLocation As String = MXTool.Globals.ProjectsLocation
        Dim SavedList As List(Of MXTool.Project) = MXTool.Globals.ScaleProjects.ProjectList.ToList()
        MXTool.Globals.ProjectsLocation = Path.Combine(Path.GetTempPath(), "firstrun-" & Guid.NewGuid().ToString("N"))
        Dim Failures As New List(Of String)
        Dim Stepping As Boolean
        Dim Choices As New Queue(Of String)({"Import a project", "Create data from a scale", "Create data manually"})
        Dim Reached As New List(Of String)
        ' The wizard and the dialogs it opens are modal: each tick answers the one on top.
        Dim Watch As New Timer With {.Interval = 300}
        AddHandler Watch.Tick,
            Sub()
                Dim Open As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
                Dim Properties = Open.OfType(Of MXTool.DialogProjectProperties).FirstOrDefault()
                Dim Wizard = Open.OfType(Of MXTool.DialogFirstRunWizard).FirstOrDefault()
                ' Any other dialog (an exception, a message) is a failure of the job.
                Dim Failure = Open.FirstOrDefault(Function(f) f.Modal AndAlso Not (TypeOf f Is MXTool.DialogProjectProperties OrElse TypeOf f Is MXTool.DialogFirstRunWizard OrElse TypeOf f Is GalleNix.DialogPleaseWait))
                If Failure IsNot Nothing Then
                    If Failure.Text = "Import Project" Then Reached.Add("import file dialog") Else Failures.Add(Failure.GetType().Name & ": " & Failure.Text)
                    Failure.Close()
                ElseIf Properties IsNot Nothing Then
                    If Properties.DialogResult = DialogResult.None Then
                        Properties.TextEdit_CustomerName.EditValue = "First Run"
                        Properties.TextEdit_ProjectName.EditValue = "First Run Project"
                        Properties.TextEdit_MXiCategory.EditValue = "First Run"
                        Properties.DialogResult = DialogResult.OK
                    End If
                ElseIf Wizard IsNot Nothing AndAlso Not Open.OfType(Of GalleNix.DialogPleaseWait).Any() AndAlso Not Stepping Then
                    Dim Page = Wizard.WizardControl_FirstRun.SelectedPage
                    If Page Is Wizard.WizardPage_Project AndAlso Choices.Count > 0 Then
                        Dim Choice As String = Choices.Dequeue()
                        MainWindowHost.AllControls(Wizard.RadioGroup_Project).OfType(Of RadioButton).Single(Function(r) r.Text.StartsWith(Choice)).PerformClick()
                    End If
                    If Page Is Wizard.WizardPage_FromScale Then Reached.Add("scan page")
                    ' Next opens further modal dialogs: press it after this tick, so that the next ticks answer them.
                    If Page Is Wizard.CompletionWizardPage_FirstRun Then
                        Wizard.Close()
                    Else
                        Stepping = True
                        Wizard.BeginInvoke(New MethodInvoker(Sub()
                                                                 MainWindowHost.AllControls(Wizard).OfType(Of Button).Single(Function(b) b.Text = If(Page Is Wizard.WizardPage_FromScale, "< Back", "Next >")).PerformClick()
                                                                 Stepping = False
                                                             End Sub))
                    End If
                End If
            End Sub
        Try
            Watch.Start()
            Using Wizard As New MXTool.DialogFirstRunWizard
                Wizard.ShowDialog(m_Host.Main)
            End Using
            Watch.Stop()

            Assert.Empty(Failures)
            Assert.Equal({"import file dialog", "scan page"}, Reached)
            Dim Created As MXTool.Project = MXTool.Globals.CurrentProject
            Assert.NotNull(Created)
            Assert.Equal("First Run Project", Created.ProjectName)
            Assert.True(Created.IsOpen)
            Assert.True(File.Exists(Path.Combine(Created.Location, "Project.xml")))
            ' The main window's next start finds it as the project to open.
            MXTool.Globals.ScaleProjects.GetProjects()
            Assert.Equal("First Run Project", MXTool.Globals.ScaleProjects.ProjectList.Single().ProjectName)
            ' A creation cancelled once its project is made removes that project, and only that one.
            MXTool.Projects.CancelProjectCreation(MXTool.Globals.ScaleProjects.Create("Cancelled", "XM Series", "9.1.0.0", False, "First Run", False, "First Run"))
            Assert.Equal("First Run Project", MXTool.Globals.ScaleProjects.ProjectList.Single().ProjectName)
        Finally
            Watch.Dispose()
            If MXTool.Globals.CurrentProject IsNot Nothing Then MXTool.ProjectFunctions.CloseCurrentProject(True)
            If Directory.Exists(MXTool.Globals.ProjectsLocation) Then Directory.Delete(MXTool.Globals.ProjectsLocation, True)
            MXTool.Globals.ProjectsLocation = SavedLocation
            MXTool.Globals.ScaleProjects.ProjectList.Clear()
            SavedList.ForEach(AddressOf MXTool.Globals.ScaleProjects.ProjectList.Add)
        End Try
    End Sub

    ''' <summary>
    ''' "Create data from a scale" with the scale stand-in answering as an XM Series 9.1 scale: the scan page lists it, Next
    ''' with it chosen makes the project for it and receives its data, which ends at the scale driver's licence refusal.
    ''' </summary>
    <Fact>
    Public Sub FirstRunWizardCreatesTheProjectFromTheScaleAndReceivesItsData()
        NetworkMenuTests.StartDriver()
        Dim SavedLocation As String = MXTool.Globals.ProjectsLocation
        Dim SavedList As List(Of MXTool.Project) = MXTool.Globals.ScaleProjects.ProjectList.ToList()
        MXTool.Globals.ProjectsLocation = Path.Combine(Path.GetTempPath(), "firstrun-" & Guid.NewGuid().ToString("N"))
        Dim Failures As New List(Of String)
        Dim Stepping, Received As Boolean
        Dim Watch As New Timer With {.Interval = 300}
        AddHandler Watch.Tick,
            Sub()
                Dim Open As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
                Dim Properties = Open.OfType(Of MXTool.DialogProjectProperties).FirstOrDefault()
                Dim Transfer = Open.OfType(Of MXTool.DialogDataTransferWizard).FirstOrDefault()
                Dim Wizard = Open.OfType(Of MXTool.DialogFirstRunWizard).FirstOrDefault()
                Dim Failure = Open.FirstOrDefault(Function(f) f.Modal AndAlso Not (TypeOf f Is MXTool.DialogProjectProperties OrElse TypeOf f Is MXTool.DialogDataTransferWizard OrElse TypeOf f Is MXTool.DialogFirstRunWizard OrElse TypeOf f Is GalleNix.DialogPleaseWait))
                If Failure IsNot Nothing Then
                    Failures.Add(Failure.GetType().Name & ": " & Failure.Text)
                    Failure.Close()
                ElseIf Properties IsNot Nothing Then
                    If Properties.DialogResult = DialogResult.None Then
                        Properties.TextEdit_CustomerName.EditValue = "First Run"
                        Properties.TextEdit_MXiCategory.EditValue = "First Run"
                        Properties.DialogResult = DialogResult.OK
                    End If
                ElseIf Transfer IsNot Nothing Then
                    ' The receive runs by itself; its completion page is closed as Finish does.
                    If Transfer.WizardControl_Transfer.SelectedPage Is Transfer.CompletionWizardPage_Transfer Then
                        Received = True
                        Transfer.Close()
                    End If
                ElseIf Wizard IsNot Nothing AndAlso Not Open.OfType(Of GalleNix.DialogPleaseWait).Any() AndAlso Not Stepping Then
                    Dim Page = Wizard.WizardControl_FirstRun.SelectedPage
                    If Page Is Wizard.CompletionWizardPage_FirstRun Then
                        Wizard.Close()
                        Return
                    ElseIf Page Is Wizard.WizardPage_Project Then
                        MainWindowHost.AllControls(Wizard.RadioGroup_Project).OfType(Of RadioButton).Single(Function(r) r.Text = "Create data from a scale").PerformClick()
                    ElseIf Page Is Wizard.WizardPage_FromScale Then
                        ' The scale as a user clicks it: under its type and port, its own node.
                        Dim Found As TreeNode = Wizard.TreeView_DetectedScales.Nodes.Cast(Of TreeNode).SelectMany(Function(t) t.Nodes.Cast(Of TreeNode)).SelectMany(Function(p) p.Nodes.Cast(Of TreeNode)).FirstOrDefault()
                        If Found Is Nothing OrElse Found.Parent.Parent.Text <> "XM SERIES" OrElse Found.Text <> "127.0.0.1 (9.1.0.0)" Then
                            Failures.Add("scale found: " & If(Found Is Nothing, "none", Found.Parent.Parent.Text & " " & Found.Text))
                            Wizard.Close()
                            Return
                        End If
                        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Wizard.TreeView_DetectedScales, {New TreeNodeMouseClickEventArgs(Found, MouseButtons.Left, 1, 0, 0)})
                    End If
                    ' Next opens further modal dialogs: press it after this tick, so that the next ticks answer them.
                    Stepping = True
                    Wizard.BeginInvoke(New MethodInvoker(Sub()
                                                             MainWindowHost.AllControls(Wizard).OfType(Of Button).Single(Function(b) b.Text = "Next >").PerformClick()
                                                             Stepping = False
                                                         End Sub))
                End If
            End Sub
        Using StandIn As Process = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), "DELI 9.1.0.0 A1 XM") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                StandIn.StandardOutput.ReadLine() ' listening
                Watch.Start()
                Using Wizard As New MXTool.DialogFirstRunWizard
                    Wizard.ShowDialog(m_Host.Main)
                End Using
                Watch.Stop()

                Assert.Empty(Failures)
                Assert.True(Received)
                Dim Created As MXTool.Project = MXTool.Globals.CurrentProject
                Assert.NotNull(Created)
                Assert.Equal({"XTRA Series - 9.1 (127.0.0.1)", "XM Series", "9.1.0.0"}, {Created.ProjectName, Created.Scale, Created.Version})
                Assert.True(Created.IsOpen)
                NetworkMenuTests.AssertLicenceRefusal(JobManager.JobBuilder.CommunicationsTypeEnum.Receive)
            Finally
                StandIn.Kill()
                Watch.Dispose()
                If MXTool.Globals.CurrentProject IsNot Nothing Then
                    For Each NS As Database.NetworkScale In Database.SQLCEDatabaseFunctions.GetNetworkScales(False, False)
                        Database.SQLCEDatabaseFunctions.DeleteNetworkScale(NS, MXTool.Globals.CurrentProject.DatabaseDesigns(0).Database)
                    Next
                    MXTool.ProjectFunctions.CloseCurrentProject(True)
                End If
                If Directory.Exists(MXTool.Globals.ProjectsLocation) Then Directory.Delete(MXTool.Globals.ProjectsLocation, True)
                MXTool.Globals.ProjectsLocation = SavedLocation
                MXTool.Globals.ScaleProjects.ProjectList.Clear()
                SavedList.ForEach(AddressOf MXTool.Globals.ScaleProjects.ProjectList.Add)
            End Try
        End Using
    End Sub

End Class
