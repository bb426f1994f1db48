' Runs a wizard that imports chosen data tables from another project file into the current
' project. Picking a file checks that its scale type and version fit the current project. Moving
' forward opens an imported copy on a thread-pool thread while a modal wait dialog blocks the UI,
' then lists the copy's non-empty tables. Confirming the checked tables runs DoMerge on a pool
' thread, which copies each table and collects per-table problems for the completion page. The
' copy lives in m_ProjectToMergeFrom and is deleted when going back from table selection, on
' failure, or when the form closes.
Imports log4net

Public Class DialogImportProjectWizard


    Private ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DialogImportProjectWizard))

    ''' <summary>
    ''' Maps a source table's short name to the problem messages reported while importing it. It is
    ''' cleared at the start of each merge and read to fill the completion page; empty means every
    ''' table imported without messages.
    ''' </summary>
    Private ReadOnly m_ImportProblems As New Dictionary(Of String, List(Of String))

    ''' <summary>
    ''' This is set by DoMerge when its table loop stops with an exception.
    ''' </summary>
    Private m_MergeFailed As Boolean


    ''' <summary>
    ''' Path chosen in SelectProject, reset to empty each time a selection starts, and read by
    ''' OpenProjectToMerge on the worker thread.
    ''' </summary>
    Private m_ProjectSourceFilename As String
    ''' <summary>
    ''' Imported working copy of the source project. It is Nothing until the file page is passed and
    ''' again after DeleteMergeProject.
    ''' </summary>
    Private m_ProjectToMergeFrom As Project


    Public Sub New()
        InitializeComponent()
        GetScreenTexts()
    End Sub

    ''' <summary>
    ''' Removes any imported copy so it does not outlive the dialog; errors are logged and shown but
    ''' do not stop the form from closing.
    ''' </summary>
    Private Sub DialogImportProjectWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            DeleteMergeProject()
        Catch ex As Exception
            m_Logger.[Error](ex)
            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub WizardControl_FirstRun_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl_ProjectMerge.SelectedPageChanging
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            WizardForward(e)
        Else
            WizardBackward(e)
        End If
    End Sub

    Private Sub WizardForward(ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs)
        Try
            ' The worker opens the copy and then closes the wait dialog, and that close is what
            ' returns control from the blocking ShowDialog below.
            If e.PrevPage Is WizardPage_SelectProject Then
                Using WaitDialog As New GalleNix.DialogPleaseWait(0)
                    WaitDialog.TopMost = False
                    WaitDialog.Caption = Localisation.Translate.GetScreenText("Opening...")
                    Threading.ThreadPool.QueueUserWorkItem(AddressOf OpenProjectToMerge, WaitDialog)
                    WaitDialog.ShowDialog(Me.Owner)
                End Using

                ' Nothing here means opening failed and the worker already discarded the copy, so
                ' the wizard stays on the file page.
                If m_ProjectToMergeFrom Is Nothing Then
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf e.PrevPage Is WizardPage_SelectData Then
                ' The default button is No, so pressing Enter cancels the import.
                If GalleNix.ABMessageBox.Show(Me, "Are you sure you want to import the selected data into the current project? Any data in the current project where the ID's are the same will be overwritten by the data from the project being imported.", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
                Using WaitDialog As New GalleNix.DialogPleaseWait(0)
                    WaitDialog.TopMost = False
                    WaitDialog.Caption = Localisation.Translate.GetScreenText("Importing...")
                    Threading.ThreadPool.QueueUserWorkItem(AddressOf DoMerge, WaitDialog)
                    WaitDialog.ShowDialog(Me.Owner)
                End Using
                ' A failing table is only recorded as a problem; only a failure of the whole loop
                ' keeps the wizard on this page.
                If m_MergeFailed Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' With no problems the rich edit is hidden, so the completion label shows alone.
                If m_ImportProblems.Count = 0 Then
                    RichEditControl_ImportProblems.Visible = False
                Else
                    DisplayImportProblems()
                End If
            End If
        Catch ex As Exception
            ' Any exception cancels the move and discards the copy, so a retry has to reopen the
            ' file.
            LabelControl_Complete.Text = Localisation.Translate.GetScreenText("An exception occured whilst importing!")
            e.Cancel = True
            DeleteMergeProject()
            m_Logger.[Error](ex)
            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub WizardBackward(ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs)
        Try
            ' Going back from table selection discards the copy, and moving forward again reopens
            ' the file, so each pass works on a fresh copy.
            If e.PrevPage Is WizardPage_SelectData Then
                DeleteMergeProject()
            End If
        Catch ex As Exception
            e.Cancel = True
            m_Logger.[Error](ex)
            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Sub ButtonEdit_ProjectFile_DoubleClick(sender As Object, e As EventArgs) Handles ButtonEdit_ProjectFile.DoubleClick
        SelectProject()
    End Sub

    Private Sub ButtonEdit_ProjectFile_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit_ProjectFile.ButtonClick
        SelectProject()
    End Sub

    Private Sub BarButtonItem_SelectNone_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_SelectNone.ItemClick
        For Each Item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Database.Items
            Item.CheckState = CheckState.Unchecked
        Next
    End Sub

    Private Sub BarButtonItem_SelectAll_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_SelectAll.ItemClick
        For Each Item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Database.Items
            Item.CheckState = CheckState.Checked
        Next
    End Sub

    ''' <summary>
    ''' Next on the table page is enabled only while at least one table is checked.
    ''' </summary>
    Private Sub CheckedListBoxControl_Database_ItemCheck(sender As System.Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl_Database.ItemCheck
        If CheckedListBoxControl_Database.CheckedItemsCount > 0 Then
            WizardPage_SelectData.AllowNext = True
        Else
            WizardPage_SelectData.AllowNext = False
        End If
    End Sub

    Private Sub SelectProject()
        Try
            Dim VersionName As String
            Dim ScaleType As String
            Dim CustomerName As String
            Dim ProjectName As String
            Dim AllowImport As Boolean

            ' Fields are cleared first so that a cancelled or rejected selection leaves no stale
            ' file details on the page.
            m_ProjectSourceFilename = ""
            CustomerName = ""
            ProjectName = ""
            ScaleType = ""
            VersionName = ""
            ButtonEdit_ProjectFile.EditValue = ""
            TextEdit_CustomerName.EditValue = ""
            TextEdit_ProjectName.EditValue = ""
            TextEdit_ScaleType.EditValue = ""
            TextEdit_Version.EditValue = ""

            If ProjectFunctions.GetImportFilename(Me, m_ProjectSourceFilename) = False Then
                Return
            End If
            m_Logger.Debug("Selected project file is " & m_ProjectSourceFilename)

            If ProjectFunctions.IsProjectSupported(m_ProjectSourceFilename, ScaleType, VersionName, CustomerName, ProjectName) = False Then
                m_Logger.DebugFormat("The selected project is not supported by this version of MXBusiness.{0}{0}Project type is {1} {2}", vbCrLf, ScaleType, VersionName)
                GalleNix.ABMessageBox.ShowNoTranslate(Me, String.Format(Localisation.Translate.GetScreenText("The selected project is not supported by this version of MXBusiness.{0}{0}Project type is {1} {2}"), vbCrLf, ScaleType, VersionName), Localisation.Translate.GetScreenText("Not supported"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' XT SERIES is treated as XM SERIES, so an XT file passes the type check against an XM
            ' current project of the same version.
            If ScaleType.ToUpperInvariant = "XT SERIES" Then
                ScaleType = "XM SERIES"
            End If

            If (Globals.CurrentProject.Scale.ToUpper <> ScaleType.ToUpperInvariant OrElse Globals.CurrentProject.Version <> VersionName) Then
                If Globals.CurrentProject.Scale.ToUpper = "XSM SERIES" AndAlso Globals.CurrentProject.Scale.ToUpper = "XSM SERIES" Then
                    If ScaleType.ToUpperInvariant = "M SERIES" And (VersionName = "7.9.0.0") Then
                        AllowImport = True
                    ElseIf ScaleType.ToUpperInvariant = "XS SERIES" And VersionName = Globals.CurrentProject.Version Then
                        AllowImport = True
                    End If
                End If
                If AllowImport = False Then
                    m_Logger.DebugFormat("The selected project is not of the same type as the current project.{0}{0}Project type is {1} {2}", vbCrLf, ScaleType, VersionName)
                    Dim ScaleName As String = ScaleType
                    ' Affects only the message text, where XM and XT files are named XTRA Series.
                    If ScaleType.ToUpperInvariant = "XM SERIES" Or ScaleType.ToUpperInvariant = "XT SERIES" Then
                        ScaleName = "XTRA Series"
                    End If
                    GalleNix.ABMessageBox.ShowNoTranslate(Me, String.Format(Localisation.Translate.GetScreenText("The selected project is not of the same type as the current project.{0}{0}Project type is {1} {2}"), vbCrLf, ScaleName, VersionName), Localisation.Translate.GetScreenText("Not supported"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ButtonEdit_ProjectFile.EditValue = m_ProjectSourceFilename
            TextEdit_CustomerName.EditValue = CustomerName
            TextEdit_ProjectName.EditValue = ProjectName
            TextEdit_ScaleType.EditValue = ScaleType
            TextEdit_Version.EditValue = Database_Editor.SupportedScales.GetDisplayVersion(ScaleType, VersionName)
            ' Next is enabled only after every check above has passed.
            WizardPage_SelectProject.AllowNext = True
        Catch ex As Exception
            WizardPage_SelectProject.AllowNext = False
            m_Logger.[Error](ex)
            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread and receives the wait dialog as its state. Finally closes the
    ''' dialog in every case, which releases the UI thread. On error, the dialog is hidden first so
    ''' the exception dialog is not covered by it.
    ''' </summary>
    Private Sub OpenProjectToMerge(ByVal WaitDialog As GalleNix.DialogPleaseWait)
        Try
            m_Logger.Debug("Opening the project to merge from...")
            m_ProjectToMergeFrom = Globals.ScaleProjects.Import(m_ProjectSourceFilename, False, True)
            m_ProjectToMergeFrom.Open()
            ' Marshals itself to the UI thread, so it is safe to call from here.
            PopulateDataTableList()
        Catch ex As Exception
            DeleteMergeProject()
            GalleNix.Common.SetDialogVisibility(WaitDialog, False)
            m_Logger.[Error](ex)
            GalleNix.Common.ShowException(ex, Globals.Dialog_Exception, Me)
        Finally
            GalleNix.Common.CloseDialog(WaitDialog)
        End Try
    End Sub

    ''' <summary>
    ''' Worker thread. Each checked item's Value holds a table name, set in PopulateDataTableList.
    ''' That name looks up the same table in the first database design of both projects, and a table
    ''' missing from either project is skipped without a message.
    ''' </summary>
    Private Sub DoMerge(State As Object)
        Dim WaitDialog As GalleNix.DialogPleaseWait
        WaitDialog = DirectCast(State, GalleNix.DialogPleaseWait)
        m_MergeFailed = False
        Try
            m_ImportProblems.Clear()
            For Each Item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Database.CheckedItems
                Dim SrcTable As Database.MXTable = m_ProjectToMergeFrom.DatabaseDesigns(0).Database.Tables.Item(Item.Value)
                Dim DestTable As Database.MXTable = Globals.CurrentProject.DatabaseDesigns(0).Database.Tables.Item(Item.Value)
                If Not SrcTable Is Nothing And Not DestTable Is Nothing Then
                    m_Logger.Debug("Merging table " & Item.Value)
                    Dim Problems = New List(Of String)
                    ' An exception from one table becomes a problem entry for that table, and the
                    ' loop moves on to the next table.
                    Try
                        DestTable.ImportTable(SrcTable, Problems)
                    Catch ex As Exception
                        m_Logger.[Error](ex)
                        Problems.Add(ex.Message)
                    End Try
                    ' Only tables that reported something get an entry, which keeps the count at
                    ' zero for a clean import.
                    If Problems.Count > 0 Then
                        m_ImportProblems.Add(SrcTable.ShortName, Problems)
                    End If
                End If
            Next
        Catch ex As Exception
            m_MergeFailed = True
            GalleNix.Common.SetDialogVisibility(WaitDialog, False)
            m_Logger.[Error](ex)
            GalleNix.Common.ShowException(ex, Globals.Dialog_Exception, Me)
        Finally
            ' Runs whether or not the loop failed, because tables merged before a failure have
            ' already changed the current project.
            Globals.CurrentProject.RefreshKeyboards(Nothing)
            Globals.CurrentProject.RefreshLabels(Nothing)
            Globals.CurrentProject.UpdateFileLocations(False, False)
            GalleNix.Common.CloseDialog(WaitDialog)
        End Try
    End Sub

    ''' <summary>
    ''' Builds HTML with one bold underlined heading per table, using the long name from the current
    ''' project's database. Each table's messages follow in a blockquote, and the completion page
    ''' title changes to say the import had issues.
    ''' </summary>
    Private Sub DisplayImportProblems()
        CompletionWizardPage_ProjectMerge.Text = Localisation.Translate.GetScreenText("Import completed with issues")
        RichEditControl_ImportProblems.BringToFront()
        RichEditControl_ImportProblems.Visible = True
        Dim s As New Text.StringBuilder
        For Each p As KeyValuePair(Of String, List(Of String)) In m_ImportProblems
            s.AppendFormat("<b><u>{0} {1}</u></b><br><br>", Localisation.Translate.GetScreenText("Table"), Globals.CurrentProject.DatabaseDesigns(0).Database.GetTableLongName(p.Key))
            s.Append("<blockquote>")
            For Each ProblemDescription As String In p.Value
                s.AppendFormat("{1}<br><br>", "&nbsp;", ProblemDescription)
            Next
            s.Append("</blockquote>")
            s.AppendLine("<br>")
        Next
        RichEditControl_ImportProblems.HtmlText = (s.ToString())
        ' The font is applied after the HTML is loaded so it becomes the document's default.
        RichEditControl_ImportProblems.Document.DefaultCharacterProperties.FontName = "Tahoma"

    End Sub


    ''' <summary>
    ''' Called from the pool thread, so Invoke re-runs this method synchronously on the UI thread
    ''' before the worker continues.
    ''' </summary>
    Private Sub PopulateDataTableList()
        If InvokeRequired Then
            Dim d As New PopulateDataTableList_CallBack(AddressOf PopulateDataTableList)
            Invoke(d)
        Else
            CheckedListBoxControl_Database.Items.Clear()
            m_Logger.Debug("Getting database tables")
            ' Keeps only tables with rows whose type is neither configuration nor totals, compared
            ' ignoring case, sorted by translated name.
            Dim SortedTables As List(Of Database.MXTable) = (From tbls As Database.MXTable In m_ProjectToMergeFrom.DatabaseDesigns(0).Database.Tables Where tbls.Rows.Count > 0 And tbls.Type.ToLowerInvariant <> "configuration" And tbls.Type.ToLowerInvariant <> "totals" Order By tbls.TableNameTranslated Select tbls).ToList
            For Each Table As Database.MXTable In SortedTables
                Dim DisplayName As String = String.Format("{0} ({1} {2})", Table.TableNameTranslated, Table.Rows.Count,
                                                            Localisation.Translate.GetScreenText("Records"))
                ' The item value is the internal table name that DoMerge looks up; the shown text
                ' reads like "Products (12 Records)". Every item starts unchecked.
                CheckedListBoxControl_Database.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Table.TableName, DisplayName, CheckState.Unchecked, True))
            Next
        End If
    End Sub

    Private Delegate Sub PopulateDataTableList_CallBack()
    ''' <summary>
    ''' Closes and deletes the imported copy, then clears the field so later calls do nothing. It
    ''' can run from the worker thread, so the cursor goes through SetCursor.
    ''' </summary>
    Private Sub DeleteMergeProject()
        Try
            SetCursor(Cursors.WaitCursor)
            If Not m_ProjectToMergeFrom Is Nothing Then
                m_ProjectToMergeFrom.Close(False)
                Globals.ScaleProjects.Delete(m_ProjectToMergeFrom, False)
                m_ProjectToMergeFrom = Nothing
            End If
        Finally
            SetCursor(Cursors.Default)
        End Try
    End Sub

    Private Delegate Sub SetCursor_CallBack(ByVal Cursor As Cursor)
    ''' <summary>
    ''' Marshals to the UI thread when called from a worker.
    ''' </summary>
    Private Sub SetCursor(ByVal Cursor As Cursor)
        If InvokeRequired Then
            Dim d As New SetCursor_CallBack(AddressOf SetCursor)
            Invoke(d, New Object() {Cursor})
        Else
            Me.Cursor = Cursor
        End If
    End Sub

    ''' <summary>
    ''' Translates the dialog's texts once at construction.
    ''' </summary>
    Private Sub GetScreenTexts()
        Me.Text = Localisation.Translate.GetScreenText(Me.Text)
        WizardControl_ProjectMerge.Text = Localisation.Translate.GetScreenText(WizardControl_ProjectMerge.Text)
        LabelControl_Introduction.Text = Localisation.Translate.GetScreenText(LabelControl_Introduction.Text)
        WelcomeWizardPage_ProjectMerge.Text = Localisation.Translate.GetScreenText(WelcomeWizardPage_ProjectMerge.Text)
        LabelControl_Complete.Text = Localisation.Translate.GetScreenText(LabelControl_Complete.Text)
        CompletionWizardPage_ProjectMerge.Text = Localisation.Translate.GetScreenText(CompletionWizardPage_ProjectMerge.Text)
        Globals.GetScreenTextsRecurse(LayoutControl_ProjectMerge)
        For Each Page As Object In WizardControl_ProjectMerge.Pages
            ' The exact-type comparison skips derived page types such as the welcome and
            ' completion pages. Page is typed Object, so its properties are resolved by late
            ' binding.
            If Page.GetType Is GetType(DevExpress.XtraWizard.WizardPage) Then
                Page.DescriptionText = (Localisation.Translate.GetScreenText(Page.DescriptionText))
                Page.Text = (Localisation.Translate.GetScreenText(Page.Text))
            End If
        Next
    End Sub

End Class
