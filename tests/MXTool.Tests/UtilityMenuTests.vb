Imports System.Data
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Database
Imports DevExpress.XtraBars
Imports MXTool
Imports Xunit

''' <summary>
''' Options, Utilities, Help and debug menu jobs of the main window, clicked through FormMain's own
''' bar items on an XM Series project made by the program's own Projects.Create (deleted at the end).
''' </summary>
<Collection("Main window")>
Public Class UtilityMenuTests
    Implements IClassFixture(Of UtilityMenuTests.XMProject)

    ''' <summary>
    ''' Class fixture shared by every test here: xUnit builds one instance before the first test of
    ''' the class and disposes it after the last, and it keeps the project in the global
    ''' CurrentProject, which the tests read rather than this object.
    ''' </summary>
    Public Class XMProject
        Implements IDisposable

        Public Sub New()
            ' Now.Ticks makes the project name unique, so an earlier run's leftover project cannot
            ' clash with this one.
            CurrentProject = ScaleProjects.Create("Utility menu " & Now.Ticks, "XM Series", "9.1.0.0", False, "", True, "")
            CurrentProject.Open(False)
        End Sub

        ''' <summary>
        ''' Editors are closed before the project; the project folder is deleted only when Close
        ''' returns True, so a refused close leaves it on disk; CurrentProject is cleared in either
        ''' case.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            EditorManager.CloseOpenEditors()
            If CurrentProject IsNot Nothing AndAlso CurrentProject.Close(True) Then ScaleProjects.Delete(CurrentProject, False)
            CurrentProject = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' The main window comes from the MainWindowHost fixture of the "Main window" collection, so
    ''' every test here drives the same window.
    ''' </summary>
    Private ReadOnly m_Main As FormMain

    ''' <summary>
    ''' Taking XMProject as a parameter makes xUnit create the class fixture first, so
    ''' CurrentProject is set before any test runs; SetParentDock runs before each test so editors
    ''' the menu items open are docked into the main window's dock panel.
    ''' </summary>
    Public Sub New(ByVal Host As MainWindowHost, ByVal Project As XMProject)
        m_Main = Host.Main
        EditorManager.SetParentDock(m_Main.DockPanel_Main)
    End Sub

    ''' <summary>
    ''' Runs the job and answers each modal form it opens (not the wait dialogs, which their workers
    ''' close) with Answer's result, OK when there is no Answer. None: the Answer acts on the form
    ''' itself (through Later); Retry: not yet, look at it again. Returns the forms answered, in order.
    ''' </summary>
    Private Shared Function Run(ByVal Job As Action, Optional ByVal Answer As Func(Of Form, DialogResult) = Nothing) As List(Of Form)
        ' Seen lists forms already answered and keeps them out of later ticks; Waiting lists forms
        ' answered Retry; Elsewhere lists forms owned by other threads; Failure keeps the first
        ' exception an Answer throws.
        Dim Seen As New List(Of Form)
        Dim Waiting As New List(Of Form)
        Dim Elsewhere As New List(Of Form)
        Dim Failure As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread's message loop, and the nested loops of the
        ' job's modal dialogs keep pumping it, so the watcher can answer dialogs while Job is
        ' still blocked.
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   ' Application.OpenForms lists forms in opening order, so the
                                   ' last match is the most recently opened modal form.
                                   Dim Open As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not TypeOf f Is GalleNix.DialogPleaseWait AndAlso Not Seen.Contains(f)).ToList()
                                   ' Newer forms win over retried ones: if A was answered Retry
                                   ' and then B opened, B is chosen; once only A is left, A is
                                   ' chosen again.
                                   Dim Top As Form = If(Open.LastOrDefault(Function(f) Not Waiting.Contains(f)), Open.LastOrDefault())
                                   If Top Is Nothing Then Return
                                   ' Marking the form before answering keeps the next tick from
                                   ' picking it again while the answer is still pending.
                                   Seen.Add(Top)
                                   If Top.InvokeRequired Then
                                       ' Remote control reports from a pool thread that its driver isn't beside the test host.
                                       Elsewhere.Add(Top)
                                       ' The result is set on the form's own thread, and the form
                                       ' is left out of the returned list.
                                       Top.BeginInvoke(Sub() Top.DialogResult = DialogResult.OK)
                                       Return
                                   End If
                                   Dim Result As DialogResult = DialogResult.OK
                                   Try
                                       If Answer IsNot Nothing Then Result = Answer(Top)
                                   Catch ex As Exception
                                       ' Only the first failure is kept; the dialog gets Cancel so
                                       ' that Job can return instead of waiting on a form nobody
                                       ' will close.
                                       Failure = If(Failure, ex)
                                       Result = DialogResult.Cancel
                                   End Try
                                   ' Dropping the form from Seen makes the Open filter pick it
                                   ' again on a later tick, and Waiting lets newer forms come
                                   ' first.
                                   If Result = DialogResult.Retry Then Seen.Remove(Top) : Waiting.Add(Top)
                                   ' None leaves closing the form to the Answer itself; any other
                                   ' result is set through Later, so the tick returns before the
                                   ' job can open its next dialog.
                                   If Result <> DialogResult.None AndAlso Result <> DialogResult.Retry Then Later(Sub() Top.DialogResult = Result)
                               End Sub
        Watch.Start()
        ' Job returns only once all its modal dialogs have closed.
        Job()
        Watch.Stop()
        ' The failure is raised on the test thread after Job ends, wrapped with the original as
        ' inner exception, so the test fails rather than the message loop.
        If Failure IsNot Nothing Then Throw New Exception("Answering a dialog failed: " & Failure.Message, Failure)
        ' A retried form sits where it was last answered: in the empty-ID user test this gives the
        ' user editor, the refusal box, then the edit form.
        Return Seen.Except(Elsewhere).ToList()
    End Function

    Private Shared Function Click(ByVal Item As BarItem, Optional ByVal Answer As Func(Of Form, DialogResult) = Nothing) As List(Of Form)
        ' The click runs as the watched job, so its dialogs are answered as in Run.
        Return Run(AddressOf Item.PerformClick, Answer)
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text), else the form's text.</summary>
    Private Shared Function Message(ByVal Box As Form) As String
        ' When there is no private msgbox_text field, as on a form that is not a message box, the
        ' form's caption is returned.
        Dim Field As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(Field Is Nothing, Box.Text, CStr(Field.GetValue(Box)))
    End Function

    Private Shared Function Controls(Of T As Control)(ByVal Parent As Control) As IEnumerable(Of T)
        ' Recursion runs over the whole control tree: direct children of type T come first, then
        ' the matches inside each child in turn.
        Return Parent.Controls.OfType(Of T).Concat(Parent.Controls.Cast(Of Control).SelectMany(Function(c) Controls(Of T)(c)))
    End Function

    ''' <summary>Runs the action once the watcher's tick is over (a job that opens a further dialog).</summary>
    Private Shared Sub Later(ByVal Act As Action)
        ' One-shot timer; it is stopped before Act runs, because Act may open a modal dialog whose
        ' loop would otherwise fire the timer again.
        Dim Once As New Timer With {.Interval = 50}
        AddHandler Once.Tick, Sub()
                                  Once.Stop()
                                  Act()
                              End Sub
        Once.Start()
    End Sub

    Private Shared Sub ClickLater(ByVal Button As Button)
        ' The click happens after the current tick, so the dialog it opens can be answered by the
        ' watcher.
        Later(AddressOf Button.PerformClick)
    End Sub

    Private Function ChangedCount() As String
        ' The item is expected to show exactly one dialog, and Single throws otherwise; the tests
        ' read texts such as "0 changed rows" from it.
        Return Message(Click(m_Main.BarButtonItem1).Single())
    End Function

    ''' <summary>Three new departments (flagged changed, as the editors add rows).</summary>
    Private Sub AddDepartments()
        ' The project is shared by every test in the class, so existing IDs 901 to 903 are skipped
        ' to avoid duplicate keys when this runs several times.
        Dim Departments As MXTable = CType(CurrentProject.Database.Tables("Departments"), MXTable)
        For Id As Integer = 901 To 903
            If Departments.Select("[Department ID] = " & Id).Length > 0 Then Continue For
            Dim Row As DataRow = Departments.NewRow()
            Row("Department ID") = Id
            Row("Department Name") = "Department " & Id
            Departments.Rows.Add(Row)
        Next
    End Sub

    <Fact>
    Public Sub PreferencesSavesAChangedSetting()
        ' The current value is kept so it can be restored after the test.
        Dim Timeout As Integer = MXSettings.App_SQLCommandTimeout
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_Preferences, Function(f)
                                                                               ' Any form other than the preferences dialog, such
                                                                               ' as a question it raises, is answered Yes.
                                                                               If Not TypeOf f Is DialogPreferences Then Return DialogResult.Yes
                                                                               CType(f, DialogPreferences).SpinEdit_SQLCommandTimeOut.EditValue = Timeout + 1
                                                                               Return DialogResult.OK
                                                                           End Function)
        ' Reloading the settings makes the assertion check the stored value rather than the
        ' in-memory one.
        MXSettings.RefreshSettings()
        Assert.IsType(Of DialogPreferences)(Seen.First())
        Assert.Equal(Timeout + 1, MXSettings.App_SQLCommandTimeout)
        ' The original timeout is written back and saved so later tests and runs see it unchanged.
        MXSettings.App_SQLCommandTimeout = Timeout
        MXSettings.SaveSettings()
    End Sub

    <Fact>
    Public Sub PreferencesDeletesAUserAllergen()
        ' The allergen added here is the row the dialog is then expected to list and delete.
        SQLCEDatabaseFunctions.AddAllergen(New Allergens.AllergenItem("Utility test", False, "Utility test"))
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_Preferences,
            Function(f)
                Dim Prefs As DialogPreferences = TryCast(f, DialogPreferences)
                If Prefs Is Nothing Then Return DialogResult.Yes
                ' The allergen tab is selected through its parent tab control, as a user's click
                ' would.
                CType(Prefs.XtraTabPage_Allergens.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = Prefs.XtraTabPage_Allergens
                Dim View = Prefs.GridView_Allergens
                ' Single throws when the test allergen is missing or listed twice.
                View.FocusedRowHandle = Enumerable.Range(0, View.RowCount).Single(Function(h) CType(View.GetRow(h), Allergens.AllergenItem).Name = "Utility test")
                ' Deleting runs after the tick, so any confirmation it asks for is answered Yes by
                ' the branch above; the dialog then closes with OK itself, so None is returned to
                ' Run.
                Later(Sub()
                          Prefs.BarButtonItem_DeleteAllergen.PerformClick()
                          Prefs.DialogResult = DialogResult.OK
                      End Sub)
                Return DialogResult.None
            End Function)
        ' The check is made against the stored allergens, not the dialog's grid.
        Assert.DoesNotContain(SQLCEDatabaseFunctions.GetAllergens(), Function(a) a.Name = "Utility test")
    End Sub

    <Fact>
    Public Sub PreferencesTestEmailGoesToTheEnteredPort()
        ' Port 0 lets the system choose a free loopback port, which the dialog is then given.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        ' If nothing connects, stopping the listener faults the accept, t.Result throws in the
        ' continuation and its status is Faulted instead of RanToCompletion.
        Dim Accepted As Task = Listener.AcceptTcpClientAsync().ContinueWith(Sub(t) t.Result.Close())
        Click(m_Main.BarButtonItem_Preferences,
            Function(f)
                Dim Prefs As DialogPreferences = TryCast(f, DialogPreferences)
                If Prefs Is Nothing Then Return DialogResult.Yes
                CType(Prefs.XtraTabPage_Email.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = Prefs.XtraTabPage_Email
                ' The email tab is set to SMTP on the loopback address and the listener's port.
                Prefs.ComboBoxEdit_EmailType.EditValue = "SMTP"
                Prefs.TextEdit_SMTPClient.EditValue = "127.0.0.1"
                Prefs.TextEdit_SMTPEmailAddress.EditValue = "test@example.com"
                Prefs.TextEdit_SMTPPort.EditValue = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port.ToString()
                ' The test email is sent after the tick so its message box can be answered; Cancel
                ' then closes the dialog without saving these settings.
                Later(Sub()
                          Prefs.SimpleButton_TestEmail.PerformClick()
                          Prefs.DialogResult = DialogResult.Cancel
                      End Sub)
                Return DialogResult.None
            End Function)
        ' The listener is stopped before the check, which completes the accept task one way or the
        ' other.
        Listener.Stop()
        Assert.Equal(TaskStatus.RanToCompletion, Accepted.Status)
    End Sub

    <Fact>
    Public Sub UsersRefusesAnEmptyUserID()
        ' Counts how often the user edit form has been shown.
        Dim Visits As Integer = 0
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_User,
            Function(f)
                If TypeOf f Is DialogUserEditor Then
                    ' Add opens the edit form modally, so PerformClick returns only once it is
                    ' closed; the editor is then closed with OK.
                    Later(Sub()
                              Controls(Of Button)(f).Single(Function(b) b.Text = "Add").PerformClick()
                              f.DialogResult = DialogResult.OK
                          End Sub)
                    Return DialogResult.None
                ElseIf TypeOf f Is DialogEditUser Then
                    ' OK with the ID left empty, then (the refusal answered) Cancel.
                    Visits += 1
                    ' Second visit, after the refusal box was answered: the edit form is
                    ' cancelled.
                    If Visits > 1 Then Return DialogResult.Cancel
                    ' First visit: OK is clicked with the ID left empty; Retry keeps the form to
                    ' be answered again once the refusal box, being newer, has been answered.
                    ClickLater(Controls(Of Button)(f).Single(Function(b) b.Text = "OK"))
                    Return DialogResult.Retry
                End If
                ' Forms other than the two editors, such as the refusal box, get OK.
                Return DialogResult.OK
            End Function)
        ' The refusal box is found by its caption among the answered forms.
        Assert.Equal("A user ID must be specified", Message(Seen.Single(Function(f) f.Text = "Invalid user ID")))
        ' No entity is left pending as Added in the context after the cancel.
        Assert.Empty(SQLCEDatabaseFunctions.DB1Context.ObjectStateManager.GetObjectStateEntries(EntityState.Added))
    End Sub

    <Fact>
    Public Sub UsersAddsAUser()
        Click(m_Main.BarButtonItem_User,
            Function(f)
                If TypeOf f Is DialogUserEditor Then
                    Later(Sub()
                              Controls(Of Button)(f).Single(Function(b) b.Text = "Add").PerformClick()
                              f.DialogResult = DialogResult.OK
                          End Sub)
                Else
                    ' The first text box takes the user ID and the second the name, in the order
                    ' the recursive search finds them.
                    Dim Boxes As TextBox() = Controls(Of TextBox)(f).ToArray()
                    Boxes(0).Text = "utility"
                    Boxes(1).Text = "Utility test user"
                    ' The edit form closes through its own OK button, so None is returned for both
                    ' forms.
                    ClickLater(Controls(Of Button)(f).Single(Function(b) b.Text = "OK"))
                End If
                Return DialogResult.None
            End Function)
        ' FirstOrDefault gives Nothing when no user was saved, and Added?.NAME then gives Nothing,
        ' failing the assertion.
        Dim Added As USER = SQLCEDatabaseFunctions.DB1Context.USERs.Where(Function(u) u.ID = "utility").FirstOrDefault()
        Assert.Equal("Utility test user", Added?.NAME)
        ' The added user is removed so the test can run again.
        SQLCEDatabaseFunctions.DB1Context.DeleteObject(Added)
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
    End Sub

    <Fact>
    Public Sub SecurityEditorDocksTheEditor()
        ' Opening the security editor shows no modal dialog.
        Assert.Empty(Click(m_Main.BarButtonItem_SecurityEditor))
        Assert.Single(m_Main.DockPanel_Main.Contents.OfType(Of Database_Editor.FormSecurityEditor))
        ' The editor is closed so the next test starts with no open editors.
        Assert.True(EditorManager.CloseOpenEditors())
    End Sub

    <Fact>
    Public Sub PingShowsTheRepliesOfTheAddress()
        ' Utilities > Ping drops down the address box and its Ping button, both in view.
        Dim Box = CType(GetType(FormMain).GetProperty("TextEdit_IPAddress", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m_Main), DevExpress.XtraEditors.TextEdit)
        ' Both controls are found through non-public properties of FormMain.
        Dim Ping = CType(GetType(FormMain).GetProperty("SimpleButton_Detect", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m_Main), Button)
        Assert.Empty(Click(m_Main.BarButtonItem_Ping))
        ' The button's top-level control is the drop-down window that holds both controls.
        Dim DropDown As Control = Ping.TopLevelControl
        For Each Part As Control In {Box, Ping}
            ' Each control's rectangle, in screen coordinates, must lie wholly inside the
            ' drop-down's client area.
            Assert.True(DropDown.Visible AndAlso DropDown.RectangleToScreen(DropDown.ClientRectangle).Contains(Part.RectangleToScreen(Part.ClientRectangle)), Part.Name & " is out of view")
        Next
        ' Keys typed into the box, with the shortcuts of a menu opened twice before (Help: F1) known to Mono's menus: an emptied
        ' address is refused; the drop-down is opened again and the address typed.
        Dim Help = Controls(Of MenuStrip)(m_Main).SelectMany(Function(m) m.Items.OfType(Of ToolStripMenuItem)).Single(Function(i) i.Text.Replace("&", "") = "Help")
        ' Opening and hiding the Help menu twice sets up the state the comment above describes.
        For Each Time As Integer In {1, 2}
            Help.ShowDropDown()
            Help.HideDropDown()
        Next
        Box.MaskBox.Focus()
        ' Typing "1" and then Backspace leaves the address box empty.
        MainWindowHost.PressKeys(DropDown, "1", Keys.Back)
        ' With no Answer, the one dialog is answered OK, and its text is the refusal.
        Assert.Equal("Please supply a valid IP address", Message(Run(AddressOf Ping.PerformClick).Single()))
        ' The first Ping click closed the drop-down, so it is opened again with no dialog
        ' expected.
        Assert.Empty(Click(m_Main.BarButtonItem_Ping))
        Box.MaskBox.Focus()
        ' Letters typed among the digits are refused as they are typed.
        MainWindowHost.PressKeys(DropDown, "12x7.0.0.1a")
        Assert.Equal("127.0.0.1", Box.Text)
        Dim Shown As String = Nothing
        Dim Seen As List(Of Form) = Run(AddressOf Ping.PerformClick, Function(f)
                                                                     ' The log viewer's only text box holds the ping
                                                                     ' output.
                                                                     Shown = Controls(Of TextBox)(f).Single().Text
                                                                     Return DialogResult.OK
                                                                 End Function)
        Assert.IsType(Of DialogLogViewer)(Seen.Single())
        ' A fourth attempt listed and no failure show that every reply to the address was
        ' received.
        Assert.Contains("Attempt 4", Shown)
        Assert.DoesNotContain("Failed", Shown)
        Assert.Contains("127.0.0.1", Shown)
    End Sub

    <Fact>
    Public Sub PeerDataJobsWorkOnTheKnownPeers()
        ' The peer file in the shared app data folder gets a test peer line, which the Finally
        ' block removes.
        Dim PeersFile As String = Path.Combine(GalleNix.IniFile.GetAppDataFolderWithoutInstanceName(), "Change Data", "Peers15.txt")
        PeerManagement.RegisterAsPeer()
        File.AppendAllLines(PeersFile, {"UTILITY|Utility test peer"})
        ' The app is set as a peer for the peer jobs and reset in the Finally block.
        MXSettings.App_IsPeer = True
        AddDepartments()
        Dim Products As MXTable = CurrentProject.Database.GetProductTable()
        ' At least one product is added, in department 901 that AddDepartments made, so change
        ' data has a record to generate.
        If Products.Rows.Count = 0 Then
            Dim Product As DataRow = Products.NewRow()
            Product("Department ID") = 901
            Product("PLU Number") = 1
            Product("Description") = "Product 1"
            Products.Rows.Add(Product)
        End If
        Try
            Dim Listed As String() = Nothing
            Click(m_Main.BarButtonItem_KnownPeers, Function(f)
                                                       ' The texts of the Known Peers list are captured
                                                       ' before the dialog closes with OK.
                                                       Listed = Controls(Of ListView)(f).Single().Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                                                       Return DialogResult.OK
                                                   End Function)
            Assert.Contains("UTILITY", Listed)

            ' Every question is answered Yes; the last dialog shown holds the result.
            Dim Generated As List(Of Form) = Click(m_Main.BarButtonItem_GenAllChangeData, Function(f) DialogResult.Yes)
            ' "[1-9][0-9]*" requires at least one change record, so a count of 0 fails.
            Assert.Matches("Generated [1-9][0-9]* change records for [0-9]+ Peer\(s\)", Message(Generated.Last()))

            ' The last dialog shown by the delete job is its result message.
            Dim Deleted As List(Of Form) = Click(m_Main.BarButtonItem_DeleteAllChangeData)
            Assert.Equal("All change data deleted.", Message(Deleted.Last()))
        Finally
            MXSettings.App_IsPeer = False
            ' Only lines starting with "UTILITY|" are removed, so peers already in the file are
            ' kept.
            File.WriteAllLines(PeersFile, File.ReadAllLines(PeersFile).Where(Function(l) Not l.StartsWith("UTILITY|")))
        End Try
    End Sub

    <Fact>
    Public Sub EmailLogsZipsTheLogFilesForTheMail()
        ' log4net is configured and a line is logged so that a log file exists to be zipped.
        log4net.Config.XmlConfigurator.Configure(New FileInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log4NetConfig.xml")))
        log4net.LogManager.GetLogger("UtilityMenuTests").Info("Email logs test")
        Dim Server As String = MXSettings.Email_SMTPClient
        ' The SMTP host is pointed at the loopback address for the test and restored afterwards.
        MXSettings.Email_SMTPClient = "127.0.0.1"
        Dim Zipped As String() = Nothing
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_EmailLogs, Function(f)
                                                                             ' The newest "Logs *.zip" in the temp folder is read
                                                                             ' while the email dialog is open.
                                                                             Dim Zip As String = New DirectoryInfo(Path.GetTempPath()).GetFiles("Logs *.zip").OrderBy(Function(z) z.LastWriteTime).Last().FullName
                                                                             Using Archive As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Zip)
                                                                                 Zipped = Archive.EntryFileNames.ToArray()
                                                                             End Using
                                                                             ' Cancel closes the email dialog without sending.
                                                                             Return DialogResult.Cancel
                                                                         End Function)
        MXSettings.Email_SMTPClient = Server
        Assert.IsType(Of DialogEmail)(Seen.Single())
        ' The zip holds the program's log under a Logs folder.
        Assert.Contains(Zipped, Function(n) n.EndsWith("Logs/MXBusiness.log"))
    End Sub

    <Fact>
    Public Sub EmailLogsSendsToTheSetPort()
        log4net.Config.XmlConfigurator.Configure(New FileInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log4NetConfig.xml")))
        log4net.LogManager.GetLogger("UtilityMenuTests").Info("Email logs port test")
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Accepted As Task = Listener.AcceptTcpClientAsync().ContinueWith(Sub(t) t.Result.Close())
        ' The email settings are kept so they can be restored and saved afterwards.
        Dim Kept As Object() = {MXSettings.Email_SMTPClient, MXSettings.Email_Port, MXSettings.Email_Address}
        MXSettings.Email_SMTPClient = "127.0.0.1"
        ' Mail goes to the listener's port on the loopback address.
        MXSettings.Email_Port = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        MXSettings.Email_Address = "test@example.com"
        Click(m_Main.BarButtonItem_EmailLogs, Function(f)
                                                  ' The email dialog gets a recipient; every form is
                                                  ' answered OK, which sends the mail.
                                                  If TypeOf f Is DialogEmail Then CType(f, DialogEmail).TextEdit_To.EditValue = "test@example.com"
                                                  Return DialogResult.OK
                                              End Function)
        ' The kept settings are written back in the same order they were read.
        MXSettings.Email_SMTPClient = CStr(Kept(0)) : MXSettings.Email_Port = CInt(Kept(1)) : MXSettings.Email_Address = CStr(Kept(2))
        MXSettings.SaveSettings()
        Listener.Stop()
        Assert.Equal(TaskStatus.RanToCompletion, Accepted.Status)
    End Sub

    <Fact>
    Public Sub DiagnosticsLogViewerShowsTheChosenLog()
        ' Ticks make the log file name unique in the temp folder.
        Dim Log As String = Path.Combine(Path.GetTempPath(), "diagnostics " & Now.Ticks & ".log")
        File.WriteAllText(Log, "Scale diagnostics line")
        Dim Shown As String = Nothing
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_DiagsLogsViewer,
            Function(f)
                If TypeOf f Is DialogDiagnosticsLogViewer Then
                    Shown = Controls(Of TextBox)(f).Single().Text
                    ' Retry while the viewer's text is still empty, so it is read again on a later
                    ' tick until the file is shown.
                    Return If(Shown = "", DialogResult.Retry, DialogResult.OK)
                End If
                ' The other form is the file dialog: its DropDown-style combo box takes the file
                ' name, and Open is clicked after the tick.
                Controls(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Log
                ClickLater(Controls(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = "Open"))
                Return DialogResult.None
            End Function)
        ' The temp log is deleted before the assertions, so a failing test does not leave it
        ' behind.
        File.Delete(Log)
        Assert.IsType(Of DialogDiagnosticsLogViewer)(Seen.Last())
        Assert.Equal("Scale diagnostics line", Shown)
    End Sub

    <Fact>
    Public Sub ChangedCountThenResetChangeFlags()
        AddDepartments()
        ' Right after AddDepartments the count must not start with "0 ".
        Assert.DoesNotMatch("^0 ", ChangedCount())
        ' Reset Change Flags is expected to show no dialog that needs more than the default OK.
        Click(m_Main.BarButtonItem_ResetChangeFlags)
        Assert.Equal("0 changed rows", ChangedCount())
    End Sub

    <Fact>
    Public Sub MarkForDeletionThenPurgeDeletions()
        AddDepartments()
        ' After this item the project is expected to have rows counted as deletions.
        m_Main.BarButtonItem8.PerformClick()
        Assert.True(CurrentProject.Database.DeletionsCount > 0)
        Click(m_Main.BarButtonItem_PurgeDeletions, Function(f)
                                                       ' The purge dialog's button whose DialogResult is OK
                                                       ' is clicked after the tick; other dialogs get OK.
                                                       If TypeOf f Is DialogDatabasePurge Then ClickLater(Controls(Of Button)(f).Single(Function(b) b.DialogResult = DialogResult.OK)) : Return DialogResult.None
                                                       Return DialogResult.OK
                                                   End Function)
        ' The purge is expected to leave no deletions.
        Assert.Equal(0, CurrentProject.Database.DeletionsCount)
    End Sub

    <Fact>
    Public Sub ProcessChangedFlagsThenDeleteAllData()
        AddDepartments()
        ' After this item the changed count is expected to be zero.
        m_Main.BarButtonItem2.PerformClick()
        Assert.Equal("0 changed rows", ChangedCount())
        ' After this item the Departments table is expected to be empty.
        m_Main.BarButtonItem6.PerformClick()
        Assert.Equal(0, CurrentProject.Database.Tables("Departments").Rows.Count)
    End Sub

    <Fact>
    Public Sub CauseDatabaseErrorsListsThem()
        AddDepartments()
        Dim Listed As Integer
        ' The error dialog's grid rows are counted before it is cancelled.
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem10, Function(f)
                                                                     Listed = Controls(Of DataGridView)(f).Single().Rows.Count
                                                                     Return DialogResult.Cancel
                                                                 End Function)
        ' The row errors set on the project's tables are cleared, so the shared project carries
        ' none into later tests.
        For Each Row As DataRow In CurrentProject.Database.Tables.Cast(Of MXTable).SelectMany(Function(t) t.GetErrors())
            Row.ClearErrors()
        Next
        Assert.IsType(Of DialogDatabaseErrors)(Seen.Single())
        Assert.True(Listed > 0)
    End Sub

    <Fact>
    Public Sub SaveDatabaseWritesTheChangedData()
        AddDepartments()
        ' Ticks make the name unique, so finding it in the file shows this save wrote it.
        Dim Name As String = "Saved " & Now.Ticks
        CurrentProject.Database.Tables("Departments").Rows(0)("Department Name") = Name
        m_Main.BarButtonItem9.PerformClick()
        ' The saved XML is read straight from the project's Data/Database folder.
        Assert.Contains(Name, File.ReadAllText(Path.Combine(CurrentProject.Location, "Data", "Database", "Database.xml")))
    End Sub

    <Fact>
    Public Sub PurgeAllTotalsEmptiesTheTotalsTables()
        Using Connection As New SqlClient.SqlConnection(SQLCEDatabaseFunctions.ConnectionStringDataDB)
            Connection.Open()
            ' One totals row is inserted into ACTOT with today's date, so the table is not empty
            ' before the purge.
            Using Insert As New SqlClient.SqlCommand("INSERT INTO ACTOT (COLLECT_DATE, NETID, ACID) VALUES (@Date, 1, 'Utility')", Connection)
                Insert.Parameters.AddWithValue("@Date", Date.Today)
                Insert.ExecuteNonQuery()
            End Using
            ' The purge runs while the test's connection stays open.
            m_Main.BarButtonItem11.PerformClick()
            Using Count As New SqlClient.SqlCommand("SELECT COUNT(*) FROM ACTOT", Connection)
                ' ExecuteScalar returns the count as an object, which CInt converts.
                Assert.Equal(0, CInt(Count.ExecuteScalar()))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ThrowOnTheMainThreadThrows()
        ' xUnit's Assert.Throws matches the exact exception type, so a subclass of Exception would
        ' fail this test.
        Assert.Throws(Of Exception)(Sub() m_Main.BarButtonItem7.PerformClick())
    End Sub

    <Fact>
    Public Sub FullScreenHidesTheMenuAndBorderUntilUnset()
        ' The first click shows one message and turns full screen on.
        Assert.Equal("To return to normal mode, press F11", Message(Click(m_Main.BarButtonItem_FullScreen).Single()))
        Assert.True(m_Main.BarButtonItem_FullScreen.Down)
        Assert.Equal(FormBorderStyle.None, m_Main.FormBorderStyle)
        Assert.False(m_Main.Bar_MainMenu.Visible)
        ' The second click shows no dialog and brings back the border and main menu.
        Assert.Empty(Click(m_Main.BarButtonItem_FullScreen))
        Assert.Equal(FormBorderStyle.Sizable, m_Main.FormBorderStyle)
        Assert.True(m_Main.Bar_MainMenu.Visible)
    End Sub

    <Fact>
    Public Sub ExitAsksTheWindowToClose()
        ' The handler records the close reason and cancels the close, so the shared window stays
        ' open.
        Dim Reason As CloseReason = CloseReason.None
        Dim Cancel As FormClosingEventHandler = Sub(s, e)
                                                    Reason = e.CloseReason
                                                    e.Cancel = True
                                                End Sub
        Dim Project As Project = CurrentProject
        ' Exit runs with no current project; the project is restored in the Finally block.
        CurrentProject = Nothing
        ' Form.Close disposes a form that has no handle without raising FormClosing, so the handle
        ' is created first.
        m_Main.CreateControl()
        AddHandler m_Main.FormClosing, Cancel
        Try
            Click(m_Main.BarButtonItem_Exit)
        Finally
            RemoveHandler m_Main.FormClosing, Cancel
            CurrentProject = Project
        End Try
        Assert.Equal(CloseReason.UserClosing, Reason)
        ' The cancelled close leaves the window undisposed for the later tests.
        Assert.False(m_Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutActivationIsRefusedByTheLicence()
        Dim Components As String() = Nothing
        Dim Seen As List(Of Form) = Click(m_Main.BarButtonItem_About,
            Function(f)
                If TypeOf f Is DialogAbout Then
                    ' The component names are read from the About dialog before it closes.
                    Components = CType(f, DialogAbout).ImageListBoxControl_Components.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
                    ' The user clicks the licence row's (the product's) Activate cell, whose editor opens and shows its Activate button, and clicks that.
                    Later(Sub()
                              Dim Grid = Controls(Of DevExpress.XtraGrid.GridControl)(f).Single()
                              Dim Cells = Controls(Of DataGridView)(Grid).Single()
                              ' The Activate cell of row 0 is pressed 5 pixels from its left edge
                              ' at half its height: a cell at Y 20 with Height 22 is pressed at Y
                              ' 31.
                              Dim Cell As System.Drawing.Rectangle = Cells.GetCellDisplayRectangle(Cells.Columns("GridColumn_Activate").Index, 0, False)
                              Dim Press As New MouseEventArgs(MouseButtons.Left, 1, Cell.X + 5, Cell.Y + Cell.Height \ 2, 0)
                              For Each Handler As String In {"OnMouseDown", "OnMouseUp"}
                                  ' The protected mouse handlers are called through reflection, in
                                  ' the order a real click raises them.
                                  GetType(DataGridView).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cells, {Press})
                              Next
                              ' The only visible button in the grid is the Activate button shown
                              ' by the cell's editor.
                              Controls(Of Button)(Grid).Single(Function(b) b.Visible).PerformClick()
                              f.DialogResult = DialogResult.OK
                          End Sub)
                    Return DialogResult.None
                End If
                ' Any other form, such as the licence result, gets Cancel.
                Return DialogResult.Cancel
            End Function)
        ' Exception dialogs are skipped when checking the first form.
        Assert.IsType(Of DialogAbout)(Seen.First(Function(f) Not TypeOf f Is GalleNix.DialogException))
        ' The last form answered holds the licence result.
        Assert.Equal("No change in license detected", Message(Seen.Last()))
        ' The scale driver in Drivers\MXAPI is listed.
        Assert.Contains(Components, Function(c) c.StartsWith("mx-api.exe - "))
    End Sub

    <Theory>
    <InlineData("BarButtonItem_DeleteAllData")>
    <InlineData("BarButtonItem3")>
    Public Sub DeleteAllDataDeletesTheProjectAndResetsTheDatabases(ByVal Item As String)
        ' Delete ALL data, and the debug menu's Reset MXBusiness to Initial settings (which drops the catalogs).
        ' On a project of its own; the window's close at the end is refused (the window is shared),
        ' and the databases are opened (made again) as the next start does.
        Dim Kept As Project = CurrentProject
        ' A project of its own is made so the fixture's project survives; Kept is restored at the
        ' end.
        CurrentProject = ScaleProjects.Create("Utility menu reset " & Now.Ticks, "XM Series", "9.1.0.0", False, "", True, "")
        CurrentProject.Open(False)
        Dim Location As String = CurrentProject.Location
        Dim Reason As CloseReason = CloseReason.None
        Dim Refuse As FormClosingEventHandler = Sub(s, e)
                                                    Reason = e.CloseReason
                                                    e.Cancel = True
                                                End Sub
        ' The handle is created so the window's close raises FormClosing rather than disposing the
        ' form.
        m_Main.CreateControl()
        AddHandler m_Main.FormClosing, Refuse
        Dim Seen As List(Of Form)
        Try
            ' The item is taken by name through reflection, as either a public or non-public
            ' property.
            Seen = Click(CType(GetType(FormMain).GetProperty(Item, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(m_Main), BarItem))
        Finally
            RemoveHandler m_Main.FormClosing, Refuse
            ' In the Finally block the databases are opened again and the admin user's rights
            ' loaded, even if the click failed.
            SQLCEDatabaseFunctions.Init(False)
            LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Where(Function(u) u.ID = "admin").FirstOrDefault())
        End Try
        ' The first dialog asks to confirm the admin action, and the default OK answers it.
        Assert.IsType(Of Database_Editor.DialogConfirmAdminAction)(Seen.First())
        Assert.Equal("All data has been deleted. MXBusiness will now close.", Message(Seen.Last()))
        Assert.Null(CurrentProject)
        ' The project folder is gone from disk, and CurrentProject was cleared.
        Assert.False(Directory.Exists(Location))
        Assert.Equal(CloseReason.UserClosing, Reason)
        CurrentProject = Kept
    End Sub

    Private Shared Function AllNodes(ByVal Nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' Flattens the tree depth first, each node before its children.
        Return Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    <Fact>
    Public Sub UpgradeScalesByScanningRunsTheFirmwareTaskOnTheScaleFound()
        ' A small firmware file is written to the temp folder for the file dialog to choose.
        Dim Firmware As String = Path.Combine(Path.GetTempPath(), "MSeries_8100.abf")
        File.WriteAllText(Firmware, "M series firmware 8.1.0")
        Dim Placed As String = Path.Combine(Driver_Adapter.Driver.RunDirFileDirectory, "tftp", "write", "127.0.0.1", "MSeries_8100.abf")
        File.Delete(Placed)
        ' GiveUp caps the wait for the wizard at two minutes.
        Dim Started As Boolean, Result As String = Nothing, GiveUp As Date = Now.AddMinutes(2)
        Using StandIn As Process = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScaleStandIn.exe"), "DELI 7.9.0 A1") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                StandIn.StandardOutput.ReadLine() ' listening
                ' The Utilities item is found by its caption in the submenu.
                Click(m_Main.BarSubItem_Utilities.ItemLinks.Cast(Of BarItemLink).Single(Function(l) l.Item.Caption = "Upgrade Scales by Scanning...").Item,
                    Function(f)
                        Dim Wizard As DialogUpgradeWizard = TryCast(f, DialogUpgradeWizard)
                        ' A form type declared inside CommonDialog is the file dialog's window:
                        ' the firmware path is typed and Open clicked after the tick.
                        If f.GetType().DeclaringType Is GetType(CommonDialog) Then
                            Controls(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Firmware
                            ClickLater(Controls(Of Button)(f).First(Function(b) b.Text.Replace("&", "") = "Open"))
                            Return DialogResult.None
                        ElseIf Wizard Is Nothing Then
                            ' Other non-wizard forms, such as questions, are answered Yes.
                            Return DialogResult.Yes
                        ElseIf Wizard.WizardControlUpgrade.SelectedPage Is Wizard.CompletionWizardPage_Upgrade Then
                            ' On the completion page, row 0's ProgressText of the status grid
                            ' holds the upgrade result.
                            Result = CStr(Wizard.GridView_Status.GetRowCellValue(0, "ProgressText"))
                            Return DialogResult.OK
                        ElseIf Now > GiveUp Then
                            ' After two minutes the wizard is cancelled, so Result stays Nothing
                            ' and the test fails.
                            Return DialogResult.Cancel
                        End If
                        ' The first scanned scale in the detected tree is looked for on each tick.
                        Dim Found As TreeNode = AllNodes(Wizard.TreeView_DetectedScales.Nodes).OfType(Of Database_Editor.ScaleDetector.ScannedAsset).FirstOrDefault()
                        ' Retry until a scale is found; once the steps have started, Retry until
                        ' the completion page comes up.
                        If Found Is Nothing OrElse Started Then Return DialogResult.Retry
                        Started = True
                        ' As a user: the scale found dropped on the selection, Next, the firmware chosen, backup unticked, Next to the upgrade.
                        Later(Sub()
                                  GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Wizard.GridControl_SelectedScales, {New DragEventArgs(New DataObject(Found), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
                                  Wizard.WizardControlUpgrade.SetNextPage()
                                  Wizard.ButtonEdit_Firmware.PerformClick(Wizard.ButtonEdit_Firmware.Properties.Buttons(0))
                                  Wizard.CheckEdit_Backup.Checked = False
                                  Wizard.WizardControlUpgrade.SetNextPage()
                                  Wizard.WizardControlUpgrade.SetNextPage()
                              End Sub)
                        Return DialogResult.Retry
                    End Function)
            Finally
                StandIn.Kill()
            End Try
        End Using
        File.Delete(Firmware)
        Assert.Equal("Complete", Result)
        ' The written file holds the chosen firmware's content.
        Assert.Equal("M series firmware 8.1.0", File.ReadAllText(Placed))
    End Sub

    <Fact>
    Public Sub HelpReportsTheMissingHelpFile()
        ' The help item's only dialog reports the help file as missing.
        Assert.Equal("Cannot find help file! Reinstalling the application may resolve the problem.", Message(Click(m_Main.BarButtonItem_MXBHelp).Single()))
    End Sub

End Class
