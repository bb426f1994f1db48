Imports System.IO
Imports System.Windows.Forms
Imports Database
Imports Xunit

''' <summary>
''' The File menu's project jobs and the merges, clicked through FormMain's own bar items on a
''' project made for each test (XM Series, the scale type with capability files) and removed after.
''' </summary>
<Collection("Main window")>
Public Class ProjectMenuTests
    Implements IDisposable

    ''' <summary>
    ''' The main window shared by every class in the "Main window" collection; its Main is the
    ''' FormMain whose bar items each test clicks.
    ''' </summary>
    Private ReadOnly m_Host As MainWindowHost
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own freshly created
    ''' project, which Dispose closes and deletes.
    ''' </summary>
    Private ReadOnly m_Project As MXTool.Project
    ''' <summary>
    ''' Per-test folder for the backups and exports the tests write; the "N" format gives the GUID
    ''' as 32 hex digits with no hyphens, so the folder name never repeats between runs.
    ''' </summary>
    Private ReadOnly m_Files As String = Path.Combine(Path.GetTempPath(), "projectmenu-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Log of every dialog the menu jobs showed, filled by Drive and by the tick handler of the New
    ''' test, and joined by Seen.
    ''' </summary>
    Private ReadOnly m_Seen As New List(Of String)

    ''' <summary>
    ''' Creates the folders the menu jobs read and write before any click, then creates the test
    ''' project and makes it the one the main window works on.
    ''' </summary>
    Public Sub New(ByVal Host As MainWindowHost)
        m_Host = Host
        ' Where the backup finds the bcp stand-in (tools/run.sh sets it for the program).
        If Environment.GetEnvironmentVariable("ProgramW6432") Is Nothing Then Environment.SetEnvironmentVariable("ProgramW6432", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "bin", "ProgramFiles")))
        ' Created here so that the exports and backups written under it find their folder, and
        ' deleted with its contents in Dispose.
        Directory.CreateDirectory(m_Files)
        ' Mono's file dialogs open on the desktop folder and stop with a message box where there is none.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        ' The reports folder and the backup folder are created in advance so that the jobs that
        ' write into them find them.
        Directory.CreateDirectory(Path.Combine(MXTool.Globals.ApplicationDataLocation, "Reports"))
        Directory.CreateDirectory(Database.MXSettings.App_BackupLocation)
        ' The GUID in the name keeps projects of different tests and runs apart; the scale type
        ' and version given here are what the Convert test later expects to find unchanged.
        m_Project = MXTool.Globals.ScaleProjects.Create("Menu " & Guid.NewGuid().ToString("N"), "XM Series", "9.1.0.0", False, "Customer", False, "Category")
        ' Opening through the host makes this the current project, which Restore, Recent and New
        ' tests later expect to see replaced by a different object.
        Host.Open(m_Project)
    End Sub

    ''' <summary>
    ''' Restore, Recent and New leave a different project in Globals.CurrentProject, so both that
    ''' one and the one made here are closed, removed from the project list and have their folders
    ''' deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each P As MXTool.Project In New MXTool.Project() {MXTool.Globals.CurrentProject, m_Project}
            ' A project with no Location is skipped, as is an empty CurrentProject.
            If P IsNot Nothing AndAlso P.Location IsNot Nothing Then
                P.Close(True)
                MXTool.Globals.ScaleProjects.Delete(P, False)
                If Directory.Exists(P.Location) Then Directory.Delete(P.Location, True)
            End If
        Next
        ' Cleared so that no project of this test stays current once it has been removed.
        MXTool.Globals.CurrentProject = Nothing
        ' Removes the per-test folder together with every file the test wrote into it.
        Directory.Delete(m_Files, True)
    End Sub

    ''' <summary>
    ''' Clicks the item; each dialog it shows (not the wait dialogs, which close themselves) is
    ''' noted in m_Seen and handed to Answer, and closed when Answer returns False.
    ''' </summary>
    Private Sub Drive(ByVal Item As DevExpress.XtraBars.BarItem, ByVal Answer As Func(Of Form, Boolean))
        ' A dialog stays in Application.OpenForms until it closes, so without this set the next
        ' tick would find the same dialog again and answer it twice.
        Dim Handled As New HashSet(Of Form)
        ' A WinForms timer ticks on the UI thread from whatever message loop is running, including
        ' the modal loop of a dialog the click opened, which is how dialogs are answered while
        ' PerformClick has not yet returned.
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   ' The newest first, one a tick: a dialog may show a message box of its own.
                                   Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso Not f.InvokeRequired AndAlso Not TypeOf f Is GalleNix.DialogPleaseWait AndAlso Not Handled.Contains(f))
                                   If Dialog Is Nothing Then Return
                                   Handled.Add(Dialog)
                                   ' Forms with a private msgbox_text field are logged with that
                                   ' text, so a message box's message shows up in Seen; every
                                   ' other form is logged with its title.
                                   Dim Message = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   m_Seen.Add(Dialog.GetType().Name & ": " & If(Message Is Nothing, Dialog.Text, CStr(Message.GetValue(Dialog))))
                                   ' For an exception dialog the text of its first LabelControl is
                                   ' logged as well, so that a failure's message appears in the
                                   ' assertion output.
                                   If TypeOf Dialog Is GalleNix.DialogException Then m_Seen.Add(MainWindowHost.AllControls(Dialog).OfType(Of DevExpress.XtraEditors.LabelControl).First().Text)
                                   ' Answer returns True when it has already answered the dialog
                                   ' itself; False means it only looked, and Close ends the modal
                                   ' form with Cancel.
                                   If Not Answer(Dialog) Then Dialog.Close()
                               End Sub
        ' Started before the click because PerformClick runs the whole job, all of its modal
        ' dialogs included, before it returns.
        Watch.Start()
        Item.PerformClick()
        ' Stopped once the job is over so that no tick can reach forms opened after this call.
        Watch.Stop()
    End Sub

    ''' <summary>
    ''' Answers a file dialog as a user does: types the path and presses Save/Open.
    ''' </summary>
    Private Shared Function ChooseFile(ByVal Dialog As Form, ByVal Filename As String) As Boolean
        ' The file name box is the combo box that can be typed into; setting its Text is the same
        ' as typing the path.
        MainWindowHost.AllControls(Dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Filename
        ' The "&" is stripped because a mnemonic may be part of the button text.
        Dim Press As Button = MainWindowHost.AllControls(Dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
        ' The press is posted, so it runs from the message queue after the tick handler that
        ' called this has returned.
        Dialog.BeginInvoke(New MethodInvoker(AddressOf Press.PerformClick))
        ' True so that Drive does not close the dialog before the posted press reaches it.
        Return True
    End Function

    ''' <summary>
    ''' On a modal form, setting DialogResult ends ShowDialog with that result; True tells Drive the
    ''' dialog needs no Close.
    ''' </summary>
    Private Shared Function Answer(ByVal Dialog As Form, ByVal Result As DialogResult) As Boolean
        Dialog.DialogResult = Result
        Return True
    End Function

    ''' <summary>
    ''' Passed as the message of the assertions, so a failure shows which dialogs came up and what
    ''' they said, in the order they appeared.
    ''' </summary>
    Private Function Seen() As String
        Return String.Join(" / ", m_Seen)
    End Function

    <Fact>
    Public Sub ProjectPropertiesSavesTheNewNames()
        Drive(m_Host.Main.BarButtonItem_ProjectProperties, Function(d)
                                                                Dim Properties = DirectCast(d, MXTool.DialogProjectProperties)
                                                                Properties.TextEdit_CustomerName.EditValue = "Renamed customer"
                                                                Properties.TextEdit_ProjectName.EditValue = "Renamed project"
                                                                Return Answer(d, DialogResult.OK)
                                                            End Function)
        ' Loaded again from the Project.xml on disk, so the assertion shows that the dialog wrote
        ' the names to the file and did not only change the open object.
        Dim Stored As New MXTool.Project(Path.Combine(m_Project.Location, "Project.xml"), m_Project.Location)
        Assert.True(Stored.ProjectName = "Renamed project" AndAlso Stored.Customer = "Renamed customer", Seen() & " " & Stored.ProjectName & "/" & Stored.Customer & " " & m_Project.ProjectName)
    End Sub

    <Fact>
    Public Sub SaveWritesTheProjectFileAndRemembersIt()
        Dim Filename As String = Path.Combine(m_Files, "Saved.mxb")
        ' Cleared first, so a matching value after the save can only have come from this save.
        MXSettings.App_LastOpenedProjectFilename = ""
        ' The dialog titled "Backup" is the file dialog and is given the path; every other dialog
        ' is answered OK.
        Drive(m_Host.Main.BarButtonItem_Save, Function(d) If(d.Text = "Backup", ChooseFile(d, Filename), Answer(d, DialogResult.OK)))
        Assert.True(File.Exists(Filename) AndAlso MXSettings.App_LastOpenedProjectFilename = Filename AndAlso m_Project.IsOpen, Seen())
        ' The saved file is a zip that must hold the project description and the database's XML.
        Using Zip As New Ionic.Zip.ZipFile(Filename)
            Assert.True(Zip.ContainsEntry("Project.xml") AndAlso Zip.ContainsEntry("Data/Database/Database.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesABackupUnderTheNamesGiven()
        Dim Filename As String = Path.Combine(m_Files, "Exported.mxb")
        Drive(m_Host.Main.BarButtonItem_Export, Function(d)
                                                    ' The properties dialog shown during the export gets
                                                    ' a new project name, which should appear only in
                                                    ' the exported file.
                                                    If TypeOf d Is MXTool.DialogProjectProperties Then DirectCast(d, MXTool.DialogProjectProperties).TextEdit_ProjectName.EditValue = "Exported name"
                                                    Return If(d.Text = "Export", ChooseFile(d, Filename), Answer(d, DialogResult.OK))
                                                End Function)
        Assert.True(File.Exists(Filename), Seen() & m_Host.Main.BarButtonItem_Export.Enabled)
        Using Zip As New Ionic.Zip.ZipFile(Filename), Reader As New StreamReader(Zip("Project.xml").OpenReader())
            Assert.Contains("Exported name", Reader.ReadToEnd())
        End Using
        ' The open project keeps its own name; the name typed in went only into the export.
        Assert.NotEqual("Exported name", m_Project.ProjectName)
    End Sub

    <Theory, InlineData(DialogResult.Yes), InlineData(DialogResult.No)>
    Public Sub RestoreImportsAProjectFile(ByVal Replace As DialogResult)
        Dim Filename As String = Path.Combine(m_Files, "Backup.mxb")
        ' A product, and a scale added in the Network Centre (Yes restores the backup's network data, No keeps the current).
        m_Project.Database.GetProductTable().AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"PLU", 1}, {"DESC", "Apples"}})
        ' The Network Centre adds a scale through its "Add Scale" button; returning False lets
        ' Drive close the dialog once the scale exists.
        Drive(m_Host.Main.BarButtonItem_Network, Function(d)
                                                     MainWindowHost.AllControls(d).OfType(Of Button).First(Function(b) b.Text = "Add Scale").PerformClick()
                                                     Return False
                                                 End Function)
        Dim IMDb As MXDatabase = m_Project.Database
        ' Saved before the export so that the product is in the backup file.
        IMDb.Save(False)
        m_Project.Export(Filename, False, True, False)
        m_Project.Open(False)
        Dim Scales As List(Of NetworkScale)
        Try
            ' The "Import Project" file dialog gets the backup; every other question gets Replace,
            ' so the Yes and No runs differ only in whether the backup's network data or the
            ' current data is kept.
            Drive(m_Host.Main.BarButtonItem_Restore, Function(d) If(d.Text = "Import Project", ChooseFile(d, Filename), Answer(d, Replace)))
        Finally
            ' Read and deleted in Finally, so the added scale is removed even when the restore
            ' fails; Single throws unless there is exactly one scale.
            Scales = SQLCEDatabaseFunctions.GetNetworkScales(False, False)
            SQLCEDatabaseFunctions.DeleteNetworkScale(Scales.Single(), IMDb)
        End Try
        Dim Restored As MXTool.Project = MXTool.Globals.CurrentProject
        ' A restore opens a new project object from the file and remembers the file, yet the
        ' project keeps the same name.
        Assert.True(Restored IsNot m_Project AndAlso Restored.IsOpen AndAlso Restored.ProjectName = m_Project.ProjectName AndAlso MXSettings.App_LastOpenedProjectFilename = Filename, Seen())
        Assert.Equal("Apples", CStr(Restored.Database.GetProductTable().Rows.Cast(Of Data.DataRow).Single()(Restored.Database.GetProductTable().GetColumnLongName("DESC"))))
        ' In both the Yes and the No run, exactly the scale added through the Network Centre
        ' remains.
        Assert.Equal("127.0.0.1", Scales.Single().ScaleAddress)
        ' The folder of the project that was replaced is deleted.
        Assert.False(Directory.Exists(m_Project.Location))
    End Sub

    <Fact>
    Public Sub RecentProjectRestoresItsFile()
        Dim Filename As String = Path.Combine(m_Files, "Recent.mxb")
        m_Project.Export(Filename, False, True, False)
        m_Project.Open(False)
        ' FormMain's load applies the user's rights, which make the recent projects list; an import adds its file.
        GetType(MXTool.FormMain).GetMethod("ApplyUserRights", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m_Host.Main, Nothing)
        MXTool.Globals.MRUProjectManager.Add(Filename, False)
        ' The recent project's link is found by the path stored in its item's Tag, and every
        ' question it raises is answered No.
        Drive(m_Host.Main.BarSubItem_RecentProjects.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).First(Function(l) CStr(l.Item.Tag) = Filename).Item, Function(d) Answer(d, DialogResult.No))
        Dim Restored As MXTool.Project = MXTool.Globals.CurrentProject
        Assert.True(Restored IsNot m_Project AndAlso Restored.IsOpen AndAlso Restored.ProjectName = m_Project.ProjectName, Seen())
    End Sub

    <Fact>
    Public Sub NewClearsTheProjectWithoutSavingAndOpensTheWizardsProject()
        ' The wizard stays open over its pages: each tick steps it on, or answers the dialog it opened.
        Dim Stepping As Boolean
        ' No Handled set is kept here: the wizard is found again on many ticks, and each tick acts
        ' on whatever page it is showing.
        Dim Watch As New Timer With {.Interval = 300}
        AddHandler Watch.Tick,
            Sub()
                ' Only visible forms count, so the newest modal form that is actually on screen is
                ' the one answered.
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not TypeOf f Is GalleNix.DialogPleaseWait)
                Dim Wizard = TryCast(Dialog, MXTool.DialogFirstRunWizard)
                If Dialog Is Nothing Then Return
                If Wizard Is Nothing Then
                    m_Seen.Add(Dialog.GetType().Name & ": " & Dialog.Text)
                    ' The properties dialog for the new project is filled with the names the
                    ' assertions check.
                    If TypeOf Dialog Is MXTool.DialogProjectProperties Then
                        Dim Properties = DirectCast(Dialog, MXTool.DialogProjectProperties)
                        Properties.TextEdit_CustomerName.EditValue = "New customer"
                        Properties.TextEdit_ProjectName.EditValue = "New project"
                        Properties.TextEdit_MXiCategory.EditValue = "New"
                    End If
                    ' The dialog titled "Save" is answered No, so the old project is dropped
                    ' without saving; every other dialog is answered OK.
                    Dialog.DialogResult = If(Dialog.Text = "Save", DialogResult.No, DialogResult.OK)
                ElseIf Stepping Then
                    Return
                ElseIf Wizard.WizardControl_FirstRun.SelectedPage Is Wizard.CompletionWizardPage_FirstRun Then
                    Wizard.Close()
                Else
                    ' On the project page the manual option is chosen before Next is pressed.
                    If Wizard.WizardControl_FirstRun.SelectedPage Is Wizard.WizardPage_Project Then MainWindowHost.AllControls(Wizard.RadioGroup_Project).OfType(Of RadioButton).Single(Function(r) r.Text.StartsWith("Create data manually")).PerformClick()
                    ' Next opens further modal dialogs: pressed after this tick, so that the next ticks answer them.
                    Stepping = True
                    Wizard.BeginInvoke(New MethodInvoker(Sub()
                                                             MainWindowHost.AllControls(Wizard).OfType(Of Button).Single(Function(b) b.Text = "Next >").PerformClick()
                                                             Stepping = False
                                                         End Sub))
                End If
            End Sub
        Watch.Start()
        m_Host.Main.BarButtonItem_New.PerformClick()
        Watch.Stop()
        ' The project that was open before New has been removed from disk.
        Assert.False(Directory.Exists(m_Project.Location), Seen())
        Dim Created As MXTool.Project = MXTool.Globals.CurrentProject
        Assert.True(Created IsNot m_Project AndAlso Created.IsOpen AndAlso Created.ProjectName = "New project", Seen())
        ' The new project opens with the Product Editor docked in the main window.
        Assert.Contains(m_Host.Main.DockPanel_Main.Contents, Function(c) TypeOf c Is Database_Editor.FormProductEditor)
    End Sub

    <Fact>
    Public Sub EmailAttachesABackupOfTheProject()
        ' The attachment path is built from the temp location and the project's Text, with the
        ' ".mxb" extension of the backups.
        Dim Attachment As String = String.Format("{0}{1}.mxb", MXTool.Globals.TempLocation, m_Project.Text)
        ' Checked from inside the callback while the error dialog is open, because by the end the
        ' attachment has been deleted again.
        Dim Attached As Boolean
        ' No SMTP server set (another test of the collection may have left one).
        Dim Settings As String() = {Database.MXSettings.Email_Type, Database.MXSettings.Email_SMTPClient}
        Database.MXSettings.Email_Type = "SMTP"
        ' SMTP with an empty client makes the send fail with the "not configured" message that the
        ' assertion looks for.
        Database.MXSettings.Email_SMTPClient = ""
        Try
            Drive(m_Host.Main.BarButtonItem_Email, Function(d)
                                                       ' The email dialog is answered OK; any later dialog,
                                                       ' the error among them, notes whether the backup
                                                       ' exists at that moment and is then closed.
                                                       If TypeOf d Is MXTool.DialogEmailProject Then Return Answer(d, DialogResult.OK)
                                                       Attached = Attached OrElse File.Exists(Attachment)
                                                       Return False
                                                   End Function)
        Finally
            Database.MXSettings.Email_Type = Settings(0)
            Database.MXSettings.Email_SMTPClient = Settings(1)
        End Try
        Assert.True(Attached, Seen())
        Assert.Contains("The SMTP server has not been configured", Seen())
        ' The backup made for the email does not stay in the temp folder afterwards.
        Assert.False(File.Exists(Attachment))
    End Sub

    <Fact>
    Public Sub ConvertReportsTheMissingCapabilityAndReopensTheProject()
        ' The conversion shows its errors over the main window, which these tests don't show: a modal form stands in for it.
        Using Owner As New Form
            ' Owner is shown modally, so Drive runs inside its message loop; the conversion's
            ' error dialogs then have an open modal form to show over.
            AddHandler Owner.Shown, Sub()
                                        ' The program's UI thread posts the conversion's completion to the WinForms queue.
                                        Dim TestContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
                                        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                        Drive(m_Host.Main.BarButtonItem_ConvertData, Function(d)
                                                                                         ' Owner itself is a modal open form and is the first
                                                                                         ' form Drive finds; True keeps Drive from closing
                                                                                         ' it, and Handled then keeps it from being returned
                                                                                         ' again.
                                                                                         If d Is Owner Then Return True
                                                                                         Dim Target = TryCast(d, MXTool.DialogSelectVersion)
                                                                                         ' The target version dialog is set to the "M
                                                                                         ' Series", which has no capability file, so the
                                                                                         ' conversion has to fail.
                                                                                         If Target IsNot Nothing Then Target.ComboBoxEdit_ScaleType.SelectedIndex = Target.ComboBoxEdit_ScaleType.Properties.Items.IndexOf("M Series")
                                                                                         Return Answer(d, DialogResult.OK)
                                                                                     End Function)
                                        ' The test's context is put back before Owner closes, and
                                        ' closing Owner lets ShowDialog return.
                                        Threading.SynchronizationContext.SetSynchronizationContext(TestContext)
                                        Owner.Close()
                                    End Sub
            Owner.ShowDialog()
        End Using
        ' Only the XM Series has capability files: converting to the M Series fails, the report says why and the project stays as it was.
        Assert.Contains("Could not find installed capability file for ScaleType='M Series' Version='7.9.0.0'", Seen())
        Assert.Contains("DialogLogViewer", Seen())
        Assert.True(m_Project.IsOpen AndAlso m_Project.Scale = "XM Series" AndAlso m_Project.Version = "9.1.0.0", Seen())
    End Sub

    <Fact>
    Public Sub ExportToMXiWritesTheMXiFile()
        Dim Filename As String = Path.Combine(m_Files, "Export.MXI")
        ' The store and the scale added to it give the MXi export a scale to write for.
        Dim Store As StoreObject = SQLCEDatabaseFunctions.AddUpdateStore(New StoreObject("MXi store", "", "", "", "", "", "", "", "", 0, ""))
        Dim Scale As New NetworkScale With {.NetworkID = 71, .StoreID = Store.ID, .NetworkDescripion = "MXi", .NetworkType = "XM SERIES", .NetworkVersion = "9.1",
            .InternalMachineID = 1, .PhysicalMachineID = 1, .ScaleDescription = "MXi 1", .ScaleAddress = "127.0.0.1", .ScalePort = 3001,
            .ScaleUsage = NetworkScale.ScaleUsageEnum.StandAlone, .Enabled = True, .Platform = "XM", .ScaleVersion = "9.1", .SerialNumber = "24150071", .PingTimeStamp = Now}
        ' Saved with the project's database; the Finally below removes the scale again through its
        ' store.
        SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(Scale, False, m_Project.Database)
        ' The user adds two products in the Product Editor that the start docked, types their prices into the grid and saves.
        Dim Editor = m_Host.Main.DockPanel_Main.Contents.OfType(Of Database_Editor.FormProductEditor)().Single()
        ' The grid editing the product table, inside the Product Editor that is already docked
        ' when the project opens.
        Dim Grid As Database_Editor.TableEditor = Editor.GetEditor(m_Project.Database.GetProductTable())
        For Each Product In {("Apples", "1.25"), ("Pears", "3.40")}
            Grid.AddRecord(New Dictionary(Of String, Object) From {{"DID", 1}, {"DESC", Product.Item1}})
            ' The new record is the last row, so the focus moves to it before the price is typed
            ' in.
            Grid.View.FocusedRowHandle = Grid.View.RowCount - 1
            ' Grid columns are named by the table's long names, so P1 is looked up through
            ' GetColumnLongName.
            Grid.View.FocusedColumn = Grid.View.Columns.ColumnByFieldName(m_Project.Database.GetProductTable().GetColumnLongName("P1"))
            ' ShowEditor opens the in-place editor of the focused cell; Single finds it because it
            ' is the only TextEdit under the grid.
            Grid.View.ShowEditor()
            ' The price is typed into the editor's mask box and Enter commits it to the row.
            MainWindowHost.PressKeys(MainWindowHost.AllControls(Grid).OfType(Of DevExpress.XtraEditors.TextEdit)().Single().MaskBox, Product.Item2, Keys.Enter)
        Next
        ' Saving writes both products to the database before the export reads them.
        Editor.SaveChanges()
        Try
            ' The dialog titled "MXi Export" is the file dialog; every other dialog is answered
            ' OK.
            Drive(m_Host.Main.BarButtonItem_ExportToMXi, Function(d) If(d.Text = "MXi Export", ChooseFile(d, Filename), Answer(d, DialogResult.OK)))
        Finally
            ' Runs even when the export fails, so the scale and its store link do not stay for
            ' later tests.
            SQLCEDatabaseFunctions.DeleteNetworkScale(SQLCEDatabaseFunctions.GetNetworkScalesForStore(Store.ID).Single(), m_Project.Database)
        End Try
        Assert.True(File.Exists(Filename), Seen())
        Using Zip As New Ionic.Zip.ZipFile(Filename), Data As New MemoryStream
            Assert.True(Zip.ContainsEntry("MXI.BIN") AndAlso Zip.ContainsEntry("Project.xml"))
            Zip("MXI.BIN").Extract(Data)
            ' Decoded as UTF-8 only to search it for byte runs; the length bytes turn into control
            ' characters and match in the same way.
            Dim Written As String = Text.Encoding.UTF8.GetString(Data.ToArray())
            ' Each field is its name and its value, each after its length in 8 bytes; a price is in hundredths.
            Dim Field = Function(Name As String, Value As String) String.Concat({Name, Value}.Select(Function(t) Text.Encoding.UTF8.GetString(BitConverter.GetBytes(CLng(t.Length))) & t))
            Assert.True(Written.Contains(Field("DESC", "Apples")) AndAlso Written.Contains(Field("DESC", "Pears")), Seen())
            ' The prices typed in as 1.25 and 3.40 are stored in hundredths, as 125 and 340.
            Assert.True(Written.Contains(Field("P1", "125")) AndAlso Written.Contains(Field("P1", "340")), Seen())
        End Using
    End Sub

    <Fact>
    Public Sub MergeFromProjectSavesAndOpensTheWizard()
        Dim Saved As String = Path.Combine(m_Project.Location, "Data", "Database", "Database.xml")
        ' The file's time is set far back, so any save the merge makes shows up as a later year.
        File.SetLastWriteTime(Saved, New Date(2000, 1, 1))
        ' Every dialog is closed as it appears; only the order and the save matter here.
        Drive(m_Host.Main.BarButtonItem_MergeProject, Function(d) False)
        Assert.StartsWith("DialogImportProjectWizard", Seen())
        Assert.True(File.GetLastWriteTime(Saved).Year > 2000)
    End Sub

    <Fact>
    Public Sub MergeWizardLeavesTheProjectPageOnlyOnceAProjectIsChosen()
        Dim Filename As String = Path.Combine(m_Files, "Merge.mxb")
        m_Project.Export(Filename, False, True, False)
        m_Project.Open(False)
        Dim Pages As New List(Of String)
        Drive(m_Host.Main.BarButtonItem_MergeProject,
              Function(d)
                  Dim Wizard = TryCast(d, MXTool.DialogImportProjectWizard)
                  ' Apart from the wizard, only the "Import Project" file dialog is answered, with
                  ' the exported file; AndAlso returns False for every other dialog, so Drive
                  ' closes it.
                  If Wizard Is Nothing Then Return d.Text = "Import Project" AndAlso ChooseFile(d, Filename)
                  ' Stepped after this tick, so that the next ticks answer the dialogs the steps open.
                  Wizard.BeginInvoke(New MethodInvoker(
                      Sub()
                          Try
                              ' Next is looked up inside the wizard control's own buttons.
                              Dim NextButton As Button = MainWindowHost.AllControls(Wizard.WizardControl_ProjectMerge).OfType(Of Button).Single(Function(b) b.Text = "Next >")
                              ' Space on Next: from the welcome page, on the project page with no file chosen (Next greyed), then with one chosen.
                              PressSpace(NextButton)
                              PressSpace(NextButton)
                              ' After two presses the project page must still be showing, with
                              ' Next greyed out because no file is chosen yet.
                              Pages.Add(Wizard.WizardControl_ProjectMerge.SelectedPage.Name & " " & NextButton.Enabled)
                              ' Clicking the first button of the file box opens the "Import
                              ' Project" dialog, which the timer answers with the exported file.
                              Wizard.ButtonEdit_ProjectFile.PerformClick(Wizard.ButtonEdit_ProjectFile.Properties.Buttons(0))
                              PressSpace(NextButton)
                              Pages.Add(Wizard.WizardControl_ProjectMerge.SelectedPage.Name)
                          Finally
                              ' Closing in Finally ends the wizard even when a step throws, so
                              ' PerformClick can return.
                              Wizard.Close()
                          End Try
                      End Sub))
                  ' True keeps Drive from closing the wizard while the posted steps still need it.
                  Return True
              End Function)
        Assert.Equal({"WizardPage_SelectProject False", "WizardPage_SelectData"}, Pages)
        ' Leaving the project page must not raise an exception dialog.
        Assert.False(Seen().Contains("DialogException"), Seen())
    End Sub

    ''' <summary>
    ''' Space pressed and let go on the button, as Mono's message loop hands both keys to it when it has the focus.
    ''' </summary>
    Private Shared Sub PressSpace(ByVal Target As Button)
        MainWindowHost.PressKeys(Target, Keys.Space)
        ' Control.WndProc is protected, so it is reached through reflection to hand the message
        ' straight to the button.
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Message.Create(Target.Handle, &H101, New IntPtr(Keys.Space), IntPtr.Zero)})
        ' Runs the queued messages, so the wizard has changed page before the caller reads
        ' SelectedPage.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub MergeFromScaleAsksForTheScalesToReceiveFrom()
        ' Only the administrator confirmation is answered OK; every other dialog, the "no scales"
        ' message among them, is closed.
        Drive(m_Host.Main.BarButtonItem_MergeScale, Function(d) TypeOf d Is Database_Editor.DialogConfirmAdminAction AndAlso Answer(d, DialogResult.OK))
        Assert.True(Seen().Contains("No scales have been defined"), Seen())
    End Sub

End Class
