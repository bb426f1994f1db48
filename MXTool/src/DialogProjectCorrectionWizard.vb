' Checks the current project for problems and shows a wizard page only for each kind of problem
' found: a placeholder customer or project name, database errors, missing default configurations,
' scales with invalid serial numbers, and scales without a MAC address. SetupWizard runs once in
' the constructor and removes the pages that have nothing to fix. It also fills the grids and tree
' views of the pages that remain. Forward page changes go through WizardForward, which saves or
' applies the user's choice for the page being left. The two Fix buttons hand the lists of
' affected scales to DialogNetworkEditor, reload the scales from the database and rebuild the
' lists and trees. When only two pages survive setup, the dialog hides itself and closes with OK.
Imports Database_Editor
Imports Database
Imports Localisation
Imports GalleNix
Imports System.Linq
Imports log4net

Public Class DialogProjectCorrectionWizard

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DialogProjectCorrectionWizard))

    ''' <summary>
    ''' A customer or project name still equal to this value is treated as uncorrected, both when
    ''' deciding whether to keep the name page and when enabling its Next button.
    ''' </summary>
    Private Const STR_MXBUSINESS As String = "MXBusiness"
    Private ReadOnly m_Initialising As Boolean

    ''' <summary>
    ''' These three defaults tables are read from the project database when the form is created,
    ''' before the constructor body runs. Any of them may be Nothing, and IsDefaultConfigurationSet
    ''' treats a missing table as already set.
    ''' </summary>
    Private ReadOnly m_SSDefaults As MXTable = CurrentProject.Database.GetScaleSettingsDefaultsTable
    Private ReadOnly m_SYSDefaults As MXTable = CurrentProject.Database.GetNetworkParametersDefaultsTable
    Private ReadOnly m_MACHDefaults As MXTable = CurrentProject.Database.GetMachineDefaultsTable
    ''' <summary>
    ''' Rebuilt from m_NetworkScales by AreSerialNumbersValid each time it runs. The serial tree and
    ''' the serial fix button both read it.
    ''' </summary>
    Private ReadOnly m_ScalesWithInvalidSerial As New List(Of NetworkScale)
    ''' <summary>
    ''' Rebuilt by AreMACAddressesSet and filled only for XM and XT series databases.
    ''' </summary>
    Private ReadOnly m_ScalesWithNoMAC As New List(Of NetworkScale)
    ''' <summary>
    ''' Loaded before InitializeComponent because SetupWizard, called later in the constructor,
    ''' reads it. Both Fix handlers reload it after attempting a correction.
    ''' </summary>
    Private m_NetworkScales As List(Of NetworkScale)
    Private m_AutoClose As Boolean 'To hide the form if not needed

#Region "Constructor/s"

    Public Sub New()
        ' The four flags are passed unchanged wherever this list is reloaded, so each refresh
        ' queries the scales the same way.
        m_NetworkScales = SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, True)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Initialising = True
        ' m_Initialising is True here, so page-change events raised while SetupWizard removes
        ' pages skip WizardForward.
        SetupWizard()
        DialogNetworkEditor.LoadImages(ImageList_Main)
        GetScreenTexts() 'Translate all form text to desired language
        m_Initialising = False
    End Sub

    ''' <summary>
    ''' Load runs before Shown, so m_AutoClose is already decided by the time
    ''' DialogProjectCorrectionWizard_Shown checks it.
    ''' </summary>
    Private Sub DialogPostImportWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'If there is no data correction and Networks page i.e. there are only 2 pages then simply close the dialog
        If WizardControl_Correction.Pages.Count = 2 Then
            m_AutoClose = True
            ' With zero opacity the form stays invisible for the moment between showing and
            ' closing.
            Me.Opacity = 0
        Else
            WizardControl_Correction.SelectedPage = WelcomeWizardPage_Import 'This seems to be required when text is modified
        End If
    End Sub

    Private Sub DialogProjectCorrectionWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The confirmation is skipped on the completion page and when Shown set the result to OK.
        ' Answering No keeps the dialog open. Answering Yes lets the close go ahead with a Cancel
        ' result.
        If Me.DialogResult = DialogResult.Cancel And WizardControl_Correction.SelectedPage IsNot CompletionWizardPage_Import Then

            If ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("Are you sure you want to cancel the correction wizard?{0}{0}If you do not resolve the issues now or via the main application this wizard will be shown again when the application is restarted."), vbCrLf),
                                          Translate.GetScreenText("Cancel"), 
                                          MessageBoxButtons.YesNo,
                                          MessageBoxIcon.Warning,
                                          MessageBoxDefaultButton.Button2) = DialogResult.No Then

                e.Cancel = True
            Else
                Me.DialogResult = DialogResult.Cancel
            End If

        End If
    End Sub

    Private Sub DialogProjectCorrectionWizard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If m_AutoClose Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

#Region "Control Events Procedures"

    Private Sub TextEdit_Names_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit_ProjectName.EditValueChanged, TextEdit_CustomerName.EditValueChanged
        ' Next on the name page is enabled only when neither field still holds STR_MXBUSINESS. For
        ' example, customer "Acme" with project "MXBusiness" keeps Next disabled.
        If TextEdit_CustomerName.EditValue <> STR_MXBUSINESS And TextEdit_ProjectName.EditValue <> STR_MXBUSINESS Then
            WizardControl_Correction.SelectedPage.AllowNext = True
        Else
            WizardControl_Correction.SelectedPage.AllowNext = False
        End If
    End Sub

    Private Sub SimpleButton_FixSerials_Click(sender As Object, e As EventArgs) Handles SimpleButton_FixSerials.Click
        Try
            ' The local variable shadows the class name. The DoCommunications handler is attached
            ' only for the duration of this one update call and is detached before disposal.
            Using DialogNetworkEditor As New DialogNetworkEditor
                AddHandler DialogNetworkEditor.DoCommunications, AddressOf Globals.DoCommunications
                DialogNetworkEditor.UpdateSerialNumbersForExistingScales(m_ScalesWithInvalidSerial)
                RemoveHandler DialogNetworkEditor.DoCommunications, AddressOf Globals.DoCommunications
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' The refresh runs whether or not the update threw, so the list and tree always
            ' reflect what the database now holds. A failure during the refresh is logged only.
            Try
                m_NetworkScales = SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, True) 'Refresh data
                AreSerialNumbersValid()
                LoadNetworks(MxTreeView_NoSerial, m_ScalesWithInvalidSerial)
            Catch innerEx As Exception
                m_Logger.Error(innerEx)
            End Try
            ' Next is re-enabled even when some scales remain invalid, so the user can leave the
            ' page without a full correction.
            WizardPage_NoSerials.AllowNext = True
        End Try
        ' When every scale now validates, the wizard moves on by itself. Otherwise the user stays
        ' on the page and sees how many scales are still listed.
        If m_ScalesWithInvalidSerial.Count = 0 Then
            WizardControl_Correction.SetNextPage()
        Else
            ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("{0} scales failed to be corrected. This is either because the scale(s) are offline or the Serial Number has not been programmed.{1}{1}1: Please ensure all scales are online{1}2: To program the Serial Number please contact your support representative{1}{1}These scales cannot be communicated with INCLUDING totals collection until this situation is resolved."), MxTreeView_NoSerial.Nodes.Count, vbCrLf),
                                                            Translate.GetScreenText("Invalid Scales"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub SimpleButton_FixNoMAC_Click(sender As Object, e As EventArgs) Handles SimpleButton_FixNoMAC.Click
        Try
            Using DialogNetworkEditor As New DialogNetworkEditor
                AddHandler DialogNetworkEditor.DoCommunications, AddressOf Globals.DoCommunications
                DialogNetworkEditor.UpdateMACAddressForExistingScales(m_ScalesWithNoMAC)
                RemoveHandler DialogNetworkEditor.DoCommunications, AddressOf Globals.DoCommunications
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' This follows the same refresh pattern as the serial fix: reload the scales, rebuild
            ' the MAC list, then redraw its tree.
            Try
                m_NetworkScales = SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, True) 'Refresh data
                AreMACAddressesSet()
                LoadNetworks(MxTreeView_NoMAC, m_ScalesWithNoMAC)
            Catch innerEx As Exception
                m_Logger.Error(innerEx)
            End Try
            WizardPage_NoMAC.AllowNext = True
        End Try
        If m_ScalesWithNoMAC.Count = 0 Then
            WizardControl_Correction.SetNextPage()
        Else
            ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("{0} scales failed to be corrected. Please ensure all scales are online"), MxTreeView_NoMAC.Nodes.Count, vbCrLf),
                                                            Translate.GetScreenText("Invalid Scales"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub WizardControl_Correction_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl_Correction.SelectedPageChanging

        Try
            ' During construction page removal can raise this event, and the flag keeps those
            ' changes from running the forward logic.
            If Not m_Initialising Then 'Killing the variables for no reason but keeping it in case I change my mind with regards to the code within the procedures
                If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
                    WizardForward(e)
                Else
                    WizardBackward(e)
                End If
            End If
        Catch ex As Exception
            ' Any exception from the forward logic cancels the page change, leaving the user on
            ' the current page.
            e.Cancel = True
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    Private Sub WizardControl_Correction_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WizardControl_Correction.CancelClick
        ' Setting DialogResult starts closing a modal dialog, which passes through the FormClosing
        ' confirmation.
        Me.DialogResult = DialogResult.Cancel
        'Give the user the option 
    End Sub

#End Region

#Region "Control Wizard Procedures"

    Private Sub WizardForward(e As DevExpress.XtraWizard.WizardPageChangingEventArgs)

        ' The action taken depends on which page is being left. The completion check further down
        ' depends on the page being entered.
        If e.PrevPage Is WizardPage_ProjectName Then
            ' If saving the names fails, CorrectProjectName returns False and the user stays on
            ' the name page.
            If CorrectProjectName() = False Then
                e.Cancel = True
            End If
        ElseIf e.PrevPage Is WizardPage_DatabaseErrors Then
            'If we have errors in the database that we were not able to correct then the user wil need to use the editor
            'This will check the database for errors then if there are any it will show a an error list and give the user
            'The option to click OK again to try the correction procedure again or Cancel to but this dialog in the background and allow the user to edit the data
            Using DialogDatabaseErrors As New DialogDatabaseErrors
                ' Cancelling the errors dialog only shows a warning. The page change itself is not
                ' cancelled, so the wizard still moves forward.
                If DialogDatabaseErrors.ShowDialog(Me) = DialogResult.Cancel Then
                    ABMessageBox.Show("Data correction has been cancelled, you will not be able to perform critical functions such as communications until this is resolved",
                                      "Cancelled",
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Exclamation)
                End If

            End Using
        ElseIf e.PrevPage Is WizardPage_DefaultConfig Then
            ' The selected tree node decides the path. With a scale chosen, its configuration is
            ' copied into all three defaults tables. With none chosen, the cold boot defaults are
            ' used after confirmation.
            Dim Node As NetworkTreeNode = MXTreeView_Network.SelectedNode
            If Node IsNot Nothing Then
                Dim Result = ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("Are you sure you want to set all default configurations to match the selected scale:{0}{0}{1}"), vbCrLf, Node.Text),
                                                          Translate.GetScreenText("Confirm"),
                                                          MessageBoxButtons.YesNo,
                                                          MessageBoxIcon.Question,
                                                          MessageBoxDefaultButton.Button2)
                If Result = DialogResult.No Then
                    e.Cancel = True
                Else
                    'We will only set the default machine configuration since, at this point we do not know the model (metric or Imperial) and is allowed to be different for each scale
                    m_Logger.DebugFormat("Setting all defaults from scale Network ID: {0} Machine ID {1}", Node.NetworkScaleRecord.NetworkID, Node.NetworkScaleRecord.InternalMachineID)
                    ' All three calls take the same scale record, so the scale settings, machine
                    ' and network parameter defaults all come from one scale.
                    SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(m_SSDefaults, Node.NetworkScaleRecord)
                    SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(m_MACHDefaults, Node.NetworkScaleRecord)
                    SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(m_SYSDefaults, Node.NetworkScaleRecord)
                End If
            Else
                Dim Result = ABMessageBox.Show("Are you sure you do not want to create a default configuration from a scale.?",
                                               "Confirm",
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Question,
                                               MessageBoxDefaultButton.Button2)
                If Result = DialogResult.No Then
                    e.Cancel = True
                Else
                    ' Declining to pick a scale and confirming with Yes creates the cold boot
                    ' records instead.
                    SetDefaultConfigurationToColdBoot()
                End If
            End If
        End If

        If e.Page Is CompletionWizardPage_Import Then
            ' The success text needs both an empty serial tree and a database with no errors. Any
            ' remaining invalid serial or database error turns the label red.
            If MxTreeView_NoSerial.Nodes.Count = 0 And CurrentProject.Database.HasErrors = False Then
                LabelControl_Complete.Text = Translate.GetScreenText("Project has been corrected successfully")
                LabelControl_Complete.ForeColor = Color.Black
            Else
                LabelControl_Complete.Text = Translate.GetScreenText("Project has not been fully corrected")
                LabelControl_Complete.ForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub WizardBackward(e As DevExpress.XtraWizard.WizardPageChangingEventArgs)

    End Sub

#End Region

#Region "DB Errors procedures"

    'Translation is done in CommonFunctions so headers can be translated
    Private Sub GridView_DatabaseErrors_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView_DatabaseErrors.CustomColumnDisplayText
        Try
            ' The list-source index is first mapped to a row handle, and that handle is then used
            ' to fetch the bound DatabaseError.
            Dim DataError As DatabaseError = GridView_DatabaseErrors.GetRow(GridView_DatabaseErrors.GetRowHandle(e.ListSourceRowIndex))

            If DataError IsNot Nothing Then
                Select Case e.Column.FieldName
                    Case ColID.FieldName
                        ' For example, IDs 12 and 40 are shown as "12,40".
                        e.DisplayText = String.Join(",", DataError.ID.ToArray) 'If more than once reference (ID) then its probably a unittem in different systems
                End Select
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub

#End Region

#Region "Procedures"

    Private Function CorrectProjectName() As Boolean
        Try
            ' Whatever is in the two edit fields is saved as-is. The name page's Next button stays
            ' disabled while either field still holds STR_MXBUSINESS.
            CurrentProject.Customer = TextEdit_CustomerName.EditValue
            CurrentProject.ProjectName = TextEdit_ProjectName.EditValue
            CurrentProject.Save()
            ' An exception skips this return, so the function gives back False, which cancels the
            ' move off the name page.
            Return True
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Function

    Private Sub SetupWizard()

        Try
            ' BeginUpdate batches the page removals below. The EndUpdate in Finally restores
            ' drawing even if a later check throws, and any pages not yet examined then stay in
            ' the wizard.
            WizardControl_Correction.BeginUpdate()

            If CurrentProject.Customer <> STR_MXBUSINESS And CurrentProject.ProjectName <> STR_MXBUSINESS Then
                WizardControl_Correction.Pages.Remove(WizardPage_ProjectName) 'Project imported correctly, do not need it in page again
            End If

            ' The data must be loaded before HasErrors and GetDatabaseErrors are read below.
            CurrentProject.Database.LoadDataFromSQLDatabase()

            'Are there any database errors?
            If CurrentProject.Database.HasErrors = False Then
                WizardControl_Correction.Pages.Remove(WizardPage_DatabaseErrors)
            Else
                GridControl_Main.DataSource = CurrentProject.Database.GetDatabaseErrors
            End If

            'Has default configuration already been defined?
            If IsDefaultConfigurationSet() Then
                WizardControl_Correction.Pages.Remove(WizardPage_DefaultConfig)
            Else
                LoadNetworks(MXTreeView_Network, m_NetworkScales)
            End If

            'Do any scales have no serial or an invalid one
            If AreSerialNumbersValid() Then
                WizardControl_Correction.Pages.Remove(WizardPage_NoSerials)
            Else
                ' The tree is filled from the list that AreSerialNumbersValid has just rebuilt, so
                ' the call order matters.
                LoadNetworks(MxTreeView_NoSerial, m_ScalesWithInvalidSerial)
            End If

            'Do any scales have no MAC address
            If AreMACAddressesSet() Then
                WizardControl_Correction.Pages.Remove(WizardPage_NoMAC)
            Else
                LoadNetworks(MxTreeView_NoMAC, m_ScalesWithNoMAC)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            WizardControl_Correction.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' A table that is Nothing counts as set. The function is False only while some existing table
    ''' lacks defaults and the project has at least one scale.
    ''' </summary>
    Private Function IsDefaultConfigurationSet() As Boolean
        Try
            Dim SSDefaultsSet As Boolean = False
            Dim SYSDefaultsSet As Boolean = False
            Dim MACHDefaultSet As Boolean = False

            If m_SSDefaults IsNot Nothing Then
                SSDefaultsSet = SQLCEDatabaseFunctions.IsDefaultsSet(m_SSDefaults.ShortName)
            End If

            If m_SYSDefaults IsNot Nothing Then
                SYSDefaultsSet = SQLCEDatabaseFunctions.IsDefaultsSet(m_SYSDefaults.ShortName)
            End If

            If m_MACHDefaults IsNot Nothing Then
                MACHDefaultSet = SQLCEDatabaseFunctions.IsDefaultsSet(m_MACHDefaults.ShortName)
            End If

            ' For example, scale settings set, network parameters not set and three scales gives
            ' False, so the default configuration page is kept. The same case with zero scales
            ' creates cold boot defaults and gives True.
            If (m_SSDefaults IsNot Nothing And SSDefaultsSet = False) Or (m_SYSDefaults IsNot Nothing And SYSDefaultsSet = False) Or (m_MACHDefaults IsNot Nothing And MACHDefaultSet = False) Then
                'If there are no scales, default set to cold boot
                If SQLCEDatabaseFunctions.GetScaleCount = 0 Then
                    SetDefaultConfigurationToColdBoot()
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            ' After this dialog the function returns False, so the default configuration page is
            ' kept.
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Function

    ''' <summary>
    ''' Every scale is revalidated from scratch against the current m_NetworkScales. An empty scale
    ''' list yields True.
    ''' </summary>
    Private Function AreSerialNumbersValid() As Boolean
        m_ScalesWithInvalidSerial.Clear()
        If m_NetworkScales.Count > 0 Then
            For Each NetScale As NetworkScale In m_NetworkScales
                ' The version is turned into a whole number by dropping its dots. For example,
                ' "2.14" becomes 214. A version that does not parse makes CInt throw to the
                ' caller.
                If SQLCEDatabaseFunctions.ValidateSerialNumber(NetScale.NetworkType, CInt(NetScale.NetworkVersion.Replace(".", "")), NetScale.SerialNumber) = False Then
                    m_ScalesWithInvalidSerial.Add(NetScale)
                End If
            Next
        End If

        If m_ScalesWithInvalidSerial.Count = 0 Then
            'We have a serial number on the project and all scales
            Return True
        Else
            Return False
        End If
    End Function

    Private Function AreMACAddressesSet() As Boolean
        m_ScalesWithNoMAC.Clear()

        ' MAC addresses are checked only for the "XM SERIES" and "XT SERIES" scale types. Any
        ' other type leaves the list empty and the function returns True.
        Select Case CurrentProject.Database.ScaleType
            Case "XM SERIES", "XT SERIES"
                If m_NetworkScales.Count > 0 Then
                    For Each NetScale As NetworkScale In m_NetworkScales
                        ' Both Nothing and an empty string count as a missing MAC address.
                        If String.IsNullOrEmpty(NetScale.MACAddress) Then
                            m_ScalesWithNoMAC.Add(NetScale)
                        End If
                    Next
                End If
            Case Else
        End Select
        If m_ScalesWithNoMAC.Count = 0 Then
            'All scales have a MAC address
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub SetDefaultConfigurationToColdBoot()
        m_Logger.Debug("Creating default cold boot configuration data")
        ' This is called from IsDefaultConfigurationSet when there are no scales and from
        ' WizardForward when the user declines to pick a scale.
        SQLCEDatabaseFunctions.GetOrCreateDefaultRecord(m_SSDefaults)
        SQLCEDatabaseFunctions.GetOrCreateDefaultRecord(m_SYSDefaults)
        SQLCEDatabaseFunctions.GetOrCreateDefaultRecord(m_MACHDefaults)
    End Sub

    Private Sub LoadNetworks(ByVal TreeViewControl As MXTreeView, ByVal ListOfScales As List(Of NetworkScale))
        Try
            ' Any existing nodes are cleared first, so calling this again after a fix replaces the
            ' tree rather than adding to it.
            TreeViewControl.Nodes.Clear()
            TreeViewControl.BeginUpdate()
            For Each NetScale In ListOfScales
                Dim NetworkID As Integer = NetScale.NetworkID
                Dim NetNode As NetworkTreeNode = New NetworkTreeNode(NetScale)
                Select Case NetScale.ScaleUsage
                    ' Scales with the three print usages always become top-level nodes.
                    Case NetworkScale.ScaleUsageEnum.Print_Only, NetworkScale.ScaleUsageEnum.Reporting_Print, NetworkScale.ScaleUsageEnum.Reporting_Print_Aux
                        TreeViewControl.Nodes.Add(NetNode)
                    Case Else
                        ' Other scales are nested under the first top-level node with the same
                        ' NetworkID. Only nodes already added are searched, so a scale listed
                        ' before its network's printer becomes a top-level node itself.
                        Dim PrinterNode As NetworkTreeNode = TreeViewControl.Nodes.OfType(Of NetworkTreeNode).FirstOrDefault(Function(w) w.NetworkID = NetworkID)
                        If PrinterNode IsNot Nothing Then
                            PrinterNode.Nodes.Add(NetNode)
                        Else
                            TreeViewControl.Nodes.Add(NetNode)
                        End If
                End Select
            Next
            TreeViewControl.ExpandAll()
        Finally
            TreeViewControl.EndUpdate()
        End Try
    End Sub

    Private Sub GetScreenTexts()
        ' Each text is passed through the translator using its current text as the key, so this
        ' runs once after InitializeComponent has set the designer texts.
        Me.Text = Translate.GetScreenText(Me.Text)

        LabelControl_Introduction.Text = Translate.GetScreenText(LabelControl_Introduction.Text)
        WelcomeWizardPage_Import.Text = Translate.GetScreenText(WelcomeWizardPage_Import.Text)
        LabelControl_Complete.Text = Translate.GetScreenText(LabelControl_Complete.Text)
        CompletionWizardPage_Import.Text = Translate.GetScreenText(CompletionWizardPage_Import.Text)
        SimpleLabelItem1.Text = Translate.GetScreenText(SimpleLabelItem1.Text)

        WizardControl_Correction.NextText = Translate.GetScreenText(WizardControl_Correction.NextText)
        WizardControl_Correction.CancelText = Translate.GetScreenText(WizardControl_Correction.CancelText)
        WizardControl_Correction.FinishText = Translate.GetScreenText(WizardControl_Correction.FinishText)

        GetScreenTextsRecurse(LayoutControl_ProjectName)
        GetScreenTextsRecurse(LayoutControl_Networks)
        GetScreenTextsRecurse(LayoutControl_NoSerial)
        GetScreenTextsRecurse(LayoutControl_NoMAC)

        ' The exact-type check skips derived page classes, which is why the welcome and completion
        ' pages are translated explicitly above.
        For Each Obj In WizardControl_Correction.Pages
            If Obj.GetType Is GetType(DevExpress.XtraWizard.WizardPage) Then
                Obj.DescriptionText = Translate.GetScreenText(Obj.DescriptionText)
                Obj.Text = Translate.GetScreenText(Obj.Text)
            End If

        Next

    End Sub

#End Region

End Class
