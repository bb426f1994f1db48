Option Explicit On

Imports log4net
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Localisation
Imports GalleNix

Module Globals

#Region "Constants"

    Public Const STR_SMTP As String = "SMTP"
    Public Const STR_EXCHANGE As String = "Exchange"

#End Region

#Region "Variables"

    Private ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXTool.Globals))
    ''' <summary>
    ''' This must be assigned before ShowInExplorer or StartRemoteControl reports an error. Their
    ''' Catch blocks call it directly.
    ''' </summary>
    Friend Dialog_Exception As GalleNix.DialogException
    Public MainThreadID As Int32
    Public ApplicationLocation As String = System.IO.Path.GetDirectoryName(GetType(Globals).Assembly.Location) ' MXBusiness.exe's folder, also when a test host runs it
    Friend ApplicationDataLocation As String = GalleNix.IniFile.GetAppDataFolder
    ''' <summary>
    ''' These paths are built once, when the module first initialises. Later changes to
    ''' ApplicationDataLocation do not affect them.
    ''' </summary>
    Friend ProjectsLocation As String = ApplicationDataLocation & "\Project"
    Friend ArchiveLocation As String = ApplicationDataLocation & "\Archives"
    Friend TempLocation As String = ApplicationDataLocation & "\Temp"
    Friend LogsLocation As String = ApplicationDataLocation & "\Logs"
    Friend ImportLocation As String = ApplicationDataLocation & "\Import"
    Friend DefaultDataLocation As String = ApplicationLocation & "\Resources\Default Data"
    Friend Form_Splash As GalleNix.DialogPleaseWait
    Friend WithEvents CurrentProject As Project
    Friend ScaleProjects As New Projects
    Friend MRUProjectManager As MRUItemManager

#End Region

#Region "Subs and Functions"

    Friend Sub InitLanguage()
        Try

            'Load all the Translations
            m_Logger.Info("Initialising UI language translations")
            Localisation.Translate.Initialise(IO.Path.Combine(ApplicationLocation, "Language"), Database.MXSettings.Int_Language_UI)

            'If ctrl is held down then fix language files
            Dim NormaliseFiles As Boolean = False
            If NormaliseFiles Or Control.ModifierKeys = Keys.Control Then
                Localisation.Translate.NormaliseFiles(String.Format("{0}\Language", ApplicationLocation), Database.MXSettings.SupportedLanguages, String.Format("{0}\FixMeTranslations", ApplicationDataLocation))
            End If

            'Now we can load the Translator
            'Attach Translation Handlers
            DevExpress.XtraEditors.Controls.Localizer.Active = New Localisation.LocalizerControls
            DevExpress.XtraGrid.Localization.GridLocalizer.Active = New Localisation.LocalizerGrid
            DevExpress.XtraTreeList.Localization.TreeListLocalizer.Active = New Localisation.LocalizerTreeList
            DevExpress.XtraRichEdit.Localization.XtraRichEditLocalizer.Active = New Localisation.LocalizerRTF
            DevExpress.XtraLayout.Localization.LayoutLocalizer.Active = New Localisation.LocalizerLayout
            DevExpress.XtraReports.Localization.ReportLocalizer.Active = New Localisation.LocalizerReports
            DevExpress.XtraPrinting.Localization.PreviewLocalizer.Active = New Localisation.LocalizerPrinting
            DevExpress.XtraCharts.Localization.ChartLocalizer.Active = New Localisation.LocalizerCharts
            DevExpress.XtraReports.Configuration.Settings.Default.ShowUserFriendlyNamesInUserDesigner = True

        Catch ex As Exception
            ' Rethrowing with Throw keeps the original stack trace. The caller is responsible for
            ' reporting any failure.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The parameter is untyped and used late-bound. Only a LayoutControl or LayoutControlGroup is
    ''' processed, and any other container passed in is ignored.
    ''' </summary>
    Friend Sub GetScreenTextsRecurse(ByVal ControlContainer)

        '*******************************************************************************
        'Purpose:   This sub will iterate through all the fields on the form using
        '           recursion.
        '*******************************************************************************

        Select Case ControlContainer.GetType.ToString
            ' Types are matched by exact full name, so subclasses of these DevExpress types are
            ' not translated.
            Case "DevExpress.XtraLayout.LayoutControl", "DevExpress.XtraLayout.LayoutControlGroup"
                Dim Ctrls = ControlContainer
                For Each ctrl As Object In Ctrls.Items
                    'Check whether we have a group or item
                    Select Case ctrl.GetType.ToString
                        Case "DevExpress.XtraLayout.LayoutControlGroup"
                            Dim GRP As DevExpress.XtraLayout.LayoutControlGroup = CType(ctrl, DevExpress.XtraLayout.LayoutControlGroup)
                            GRP.Text = Localisation.Translate.GetScreenText(GRP.Text) 'Set the NEW text
                        Case "DevExpress.XtraLayout.LayoutControlItem"
                            Dim itm As DevExpress.XtraLayout.LayoutControlItem = CType(ctrl, DevExpress.XtraLayout.LayoutControlItem)
                            itm.Text = Localisation.Translate.GetScreenText(itm.Text) 'Set the NEW text
                            Select Case itm.Control.GetType.ToString
                                Case "DevExpress.XtraEditors.LabelControl"
                                    Dim lbl As DevExpress.XtraEditors.LabelControl = CType(itm.Control, DevExpress.XtraEditors.LabelControl)
                                    lbl.Text = Localisation.Translate.GetScreenText(lbl.Text) 'Set the NEW text
                                Case "DevExpress.XtraEditors.CheckEdit"
                                    Dim chk As DevExpress.XtraEditors.CheckEdit = CType(itm.Control, DevExpress.XtraEditors.CheckEdit)
                                    chk.Text = Localisation.Translate.GetScreenText(chk.Text) 'Set the NEW text
                                Case "DevExpress.XtraEditors.SimpleButton"
                                    Dim btn As DevExpress.XtraEditors.SimpleButton = CType(itm.Control, DevExpress.XtraEditors.SimpleButton)
                                    btn.Text = Localisation.Translate.GetScreenText(btn.Text) 'Set the NEW text
                                Case "DevExpress.XtraEditors.ComboBoxEdit"
                                    Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = CType(itm.Control, DevExpress.XtraEditors.ComboBoxEdit)
                                    ' Only these four combo boxes have their list items
                                    ' translated. Items in every other combo box keep their text.
                                    If cbo.Name = "ComboBoxEdit_ScaleDoubleClick" Or cbo.Name = "ComboBoxEdit_DriverLogging" Or cbo.Name = "ComboBoxEdit_EmailType" Or cbo.Name = "ComboBoxEdit_SystemCashUp" Then
                                        If cbo.Properties.Items.Count > 0 Then
                                            For i As Integer = 0 To cbo.Properties.Items.Count - 1
                                                ' Each item is replaced in place by its translation,
                                                ' so the original text is no longer available as the
                                                ' lookup key afterwards.
                                                cbo.Properties.Items(i) = Localisation.Translate.GetScreenText(CStr(cbo.Properties.Items(i))) 'Set the NEW text
                                            Next
                                        End If
                                    End If
                                Case "DevExpress.XtraTab.XtraTabControl"
                                    Dim tab As DevExpress.XtraTab.XtraTabControl = CType(itm.Control, DevExpress.XtraTab.XtraTabControl)
                                    For Each t As DevExpress.XtraTab.XtraTabPage In tab.TabPages
                                        t.Text = Localisation.Translate.GetScreenText(t.Text) 'Set the NEW text
                                        For Each ctr In t.Controls
                                            ' Each control on a tab page is recursed into, but
                                            ' only layout controls among them are translated.
                                            GetScreenTextsRecurse(ctr)
                                        Next
                                    Next
                                Case "DevExpress.XtraGrid.GridControl"
                                    Dim gridContr As DevExpress.XtraGrid.GridControl = CType(itm.Control, DevExpress.XtraGrid.GridControl)
                                    ' Only the first view of the grid has its column captions
                                    ' translated. The grid must have at least one view.
                                    Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(gridContr.Views(0), DevExpress.XtraGrid.Views.Grid.GridView)
                                    For Each c As DevExpress.XtraGrid.Columns.GridColumn In View.Columns
                                        c.Caption = Localisation.Translate.GetScreenText(c.Caption) 'Set the NEW text
                                    Next
                            End Select
                        Case "DevExpress.XtraLayout.SimpleLabelItem"
                            Dim itm As DevExpress.XtraLayout.SimpleLabelItem = CType(ctrl, DevExpress.XtraLayout.SimpleLabelItem)
                            itm.Text = Localisation.Translate.GetScreenText(itm.Text)  'Set the NEW text
                    End Select
                Next
        End Select

    End Sub

    ''' <summary>
    ''' Returns the top level Form if we are running in Multiple Document Interface (MDI) mode.
    ''' </summary>
    ''' <returns>The top level Form object or Nothing</returns>
    Friend Function GetMainForm() As Form

        'Do we have a Main Form?
        Return (From frms As Form In Application.OpenForms Where frms.GetType Is GetType(FormMain)).FirstOrDefault

    End Function

    ''' <summary>
    ''' Finds a form instance in the current Form colection provided it is a Top Level Form
    ''' </summary>
    ''' <param name="FormObject"></param>
    ''' <returns>A Form Object or Nothing</returns>
    Friend Function GetFormByType(ByVal FormObject As System.Type) As Form

        'Get the form matching the Type and which is a top forms
        Return (From frms As Form In Application.OpenForms Where frms.GetType Is FormObject _
                And (frms.WindowState <> FormWindowState.Minimized)).FirstOrDefault

    End Function

    ''' <summary>
    ''' Finds the current open Modal dialog. 
    ''' </summary>
    ''' <returns>The current open Modal Dialog or the main form if none</returns>
    ''' <remarks>ReturnsMain Form if no other modal dialogs are open. The Main form is always open</remarks>
    Friend Function GetCurrentModalDialog() As Form

        'Find a matching dialog by checking all forms commpatible with dialog 
        Dim CurrentDialog As Form = (From frms As Form In Application.OpenForms Where frms.Modal).FirstOrDefault

        'If we could not find a dialog then your either loading a splash screen,
        'displaying a message from an error before the form is loaded or the user
        'has logged in and started Database Editor or Photo Editor.
        'Just get the main form so we have something to parent messages over.
        If CurrentDialog Is Nothing Then
            ' This returns Nothing when FormMain is not open either, so callers must handle a null
            ' parent.
            CurrentDialog = GetMainForm()
        End If

        'Return our Form
        Return CurrentDialog

    End Function

    ''' <summary>
    ''' Searches the current open form collection for the specified form.
    ''' </summary>
    ''' <param name="FormObj"></param>
    ''' <returns>True if form exists in the collection of open forms, false otherwise.</returns>
    ''' <remarks>Note this method always returns true for the Main form window, even if it is Hidden.</remarks>
    Friend Function IsFormOpen(ByVal FormObj As Form) As Boolean

        'Search the open forms collection for the specified form
        For Each SearchForm In Application.OpenForms
            ' Forms are compared by reference, so another instance of the same form type does not
            ' match. The function returns False when no match is found.
            If SearchForm Is FormObj Then
                Return True
            End If
        Next

    End Function

    ''' <summary>
    ''' Opens Explorer to the specified location, and optionally selects the specified object from that location.
    ''' </summary>
    ''' <param name="Location"></param>
    ''' <remarks></remarks>
    Public Sub ShowInExplorer(ByVal Location As String, ByVal SelectFile As Boolean)
        Try
            If SelectFile = False Then
                System.Diagnostics.Process.Start("explorer.exe", Location)
            Else
                ' "/select," opens the parent folder and highlights the item, so Location must be
                ' the full path of a file or folder.
                System.Diagnostics.Process.Start("explorer.exe", "/select, " & Location)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the caption for the splash screen object.
    ''' </summary>
    ''' <param name="Caption"></param>
    ''' <remarks></remarks>
    Public Sub SetFormSplashCaption(ByVal Caption As String)
        Try
            If Not Form_Splash Is Nothing Then

                ' Invoke is synchronous and re-enters this sub on the splash form's thread, where
                ' InvokeRequired is False.
                If Form_Splash.InvokeRequired Then
                    Dim d As New SetFormSplashCaption_CallBack(AddressOf SetFormSplashCaption)
                    Form_Splash.Invoke(d, New Object() {Caption})
                Else
                    Form_Splash.SetCaption(Caption)
                End If
            End If
        Catch ex As Exception
            ' Failures are only logged, so a splash caption problem never stops start-up.
            m_Logger.Error(ex)
        End Try
    End Sub
    Public Delegate Sub SetFormSplashCaption_CallBack(Caption As String)

    ''' <summary>
    ''' Searches the current open form collection for the presence of a Modal Dialog.
    ''' </summary>
    ''' <returns>True if a modal dialog is open, false otherwise.</returns>
    Friend Function IsModalDialogOpen() As Boolean

        'Loop through open forms, looking for modal dialog
        For Each SearchForm As Form In Application.OpenForms
            ' This returns False when no open form is modal.
            If SearchForm.Modal = True Then
                m_Logger.TraceFormat("Modal dialog - {0} is open", SearchForm.Name)
                Return True
            End If
        Next

    End Function

    ''' <summary>
    ''' Uploads data to the scales
    ''' </summary>
    ''' <param name="sender">The control requesting the communications</param>
    ''' <param name="e">The communications arguments</param>
    ''' <remarks></remarks>
    Friend Sub DoCommunications(sender As Object, ByRef e As Database.CommunicationsEventArgs)

        'Declarations
        Dim frmJob As Form = GetCurrentModalDialog()
        ' If a confirmation dialog is declined, no wizard runs and CommsStatus keeps this default.
        ' The Select below then decides the result from that value.
        Dim CommsStatus As JobManager.JobProcessor.JobStateEnum = Nothing

        'Start Communications
        Select Case e.CommunicationType
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.DeleteItemFile
                ' The last argument is True for every user except the one with UserID "admin".
                Using frmconfirm As New Database_Editor.DialogConfirmAdminAction(Translate.GetScreenText("Delete Product File"), Translate.GetScreenText("Are you sure you want to delete all products in the scale?"), False, (Database.LoggedInUserRights.UserID <> "admin"))
                    If frmconfirm.ShowDialog(frmJob) = DialogResult.OK Then
                        Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.DeleteItemFile, e.NetworkScales)
                            frmTransferWizard.ShowDialog(frmJob)
                            'Get results from modal leaving function
                            CommsStatus = frmTransferWizard.CommunicationsStatus
                        End Using
                    End If
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.ReloadPrice
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.SynchPlu, e.NetworkScales)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.RebootCold
                Using frmconfirm As New Database_Editor.DialogConfirmAdminAction(Translate.GetScreenText("Cold Boot?"), Translate.GetScreenText("Are you sure you want to cold boot the scale?"), False, (Database.LoggedInUserRights.UserID <> "admin"))
                    If frmconfirm.ShowDialog(frmJob) = DialogResult.OK Then
                        Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.RebootCold, e.NetworkScales)
                            frmTransferWizard.ShowDialog(frmJob)
                            'Get results from modal leaving function
                            CommsStatus = frmTransferWizard.CommunicationsStatus
                        End Using
                    End If
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.GetAssetDetails
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.AssetDetails, e.NetworkScales)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.UpgradeFirmware
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.UpgradeFirmware, e.NetworkScales)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.UpgradeApplication
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.UpgradeApplication, e.NetworkScales)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.UpgradeOperatingSystem
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.UpgradeOperatingSystem, e.NetworkScales)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            ' The licence check runs before any wizard opens. SuccessfulCommunications is set to
            ' False before the throw, so a caller that catches the exception still sees a failed
            ' result through the ByRef argument.
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.Send, Database.CommunicationsEventArgs.CommunicationTypeEnum.SendChanges
                'Validate this functionality
                If Not GalleNix.GlobalLicenseDetails.IsDataDownloadAllowed(CurrentProject.Scale) Then
                    e.SuccessfulCommunications = False
                    Throw New ApplicationException(Translate.GetScreenText("The application is currently licensed for XS scales only, therefore communications to other scale types is not allowed.\r\n\r\nTo enable communications to other scale types please contact your sales representative to purchase an upgrade."))
                End If

                Dim CommType As DialogDataTransferWizard.CommunicationTypeEnum
                If e.CommunicationType = Database.CommunicationsEventArgs.CommunicationTypeEnum.Send Then
                    CommType = DialogDataTransferWizard.CommunicationTypeEnum.Send
                Else
                    CommType = DialogDataTransferWizard.CommunicationTypeEnum.SendChanges
                End If
                ' Unlike the per-scale actions above, no scale list from e is passed to this
                ' wizard. The same holds for the collect, reprocess and receive cases below.
                Using frmTransferWizard As New DialogDataTransferWizard(CommType)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.CollectTotals
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.CollectTotals)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.CollectEventLogs
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.CollectEventLogs)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.ReprocessTotals
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.ReprocessTotals)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
            Case Database.CommunicationsEventArgs.CommunicationTypeEnum.Recieve
                Using frmTransferWizard As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.Receive)
                    frmTransferWizard.ShowDialog(frmJob)
                    'Get results from modal leaving function
                    CommsStatus = frmTransferWizard.CommunicationsStatus
                End Using
        End Select

        'Do we need to reload data
        Select Case CommsStatus
            ' Complete (finished, but not all successful) and Cancel are both reported as
            ' unsuccessful. Only CompletedAllSuccessful sets True.
            Case JobManager.JobProcessor.JobStateEnum.ProcessedError, JobManager.JobProcessor.JobStateEnum.Cancelled
                'Do Nothing
                e.SuccessfulCommunications = False
            Case JobManager.JobProcessor.JobStateEnum.ProcessedOk
                'Reload changes
                e.SuccessfulCommunications = True
            Case Else    'Nothing, NOTE = it should never come into this
                e.SuccessfulCommunications = False
        End Select

    End Sub

    ''' <summary>
    ''' Starts the remote control session.
    ''' </summary>
    ''' <param name="sender">The control requesting the communications</param>
    ''' <param name="scale">The communications arguments</param>
    Friend Sub StartRemoteControl(sender As Object, ByRef scale As Database.NetworkScale)

        ' Errors here are logged and shown to the user, never rethrown. A Nothing scale does
        ' nothing at all.
        Try

            'Check if we have a valid scale
            If Not scale Is Nothing Then

                Dim ScriptDir As String = ApplicationLocation & "\Scripts" 'By default application script directory
                Dim AuditDir As String = ApplicationLocation & "\Audit"

                ' Script and audit folders come from the project only while a project is open.
                ' Otherwise they default to folders beside the executable.
                If Not IsNothing(CurrentProject) AndAlso CurrentProject.IsOpen Then
                    ScriptDir = CurrentProject.ScriptLocation
                    AuditDir = CurrentProject.AuditLocation
                End If

                ' A Nothing Platform or NetworkVersion throws here, and the Catch below reports
                ' it.
                Dim Platform As String = scale.Platform.Trim 'Clean up the platform
                ' Everything from the first dash is dropped, so a platform of "AB-2" becomes "AB".
                ' Any platform starting with "XT" is then reduced to just "XT".
                If Platform.Contains("-") Then Platform = Platform.Substring(0, Platform.IndexOf("-"))
                If Platform.StartsWith("XT") Then Platform = "XT"
                ' Dots are removed and the rest is read as one number, so "1.2.3" becomes 123. A
                ' version with any other non-digit makes CInt throw, and the Catch below reports
                ' it.
                Dim Release As Integer = CInt(scale.NetworkVersion.Replace(".", ""))
                EditorManager.StartRemoteControl(Platform, scale.ScaleAddress, scale.RemotePort, ScriptDir, AuditDir, Release)

            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Checks if current user has a role of Administrator
    ''' </summary>
    Friend Function IsRunAsAdmin() As Boolean
        ' Membership is checked against the current process token. Under UAC, an administrator
        ' running without elevation gets False.
        Dim wi As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim wp As System.Security.Principal.WindowsPrincipal = New System.Security.Principal.WindowsPrincipal(wi)
        Return (wp.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator))
    End Function

    ''' <summary>
    ''' Checks if current process is elevated to run as admin.
    ''' </summary>
    Friend Function IsProcessElevated() As Boolean

        ' The token handle is closed in Finally on every path, including when a Win32Exception is
        ' thrown.
        Dim hToken As New SafeTokenHandle
        Dim cbTokenIL As Integer
        Dim pchTokenIL As IntPtr

        Try

            ' TokenElevation can only be queried from Windows Vista (major version 6) onwards.
            ' Older systems have no elevation, so they are treated as elevated.
            If Environment.OSVersion.Version.Major >= 6 Then

                'Open the access token of the current process with TOKEN_QUERY
                If NativeMethods.OpenProcessToken(Process.GetCurrentProcess.Handle, CUInt(NativeMethods.TOKEN_QUERY), hToken) = False Then
                    Throw New System.ComponentModel.Win32Exception
                End If

                'Allocate a buffer for the elevation informantions
                cbTokenIL = Marshal.SizeOf(GetType(NativeMethods.TOKEN_ELEVATION))
                pchTokenIL = Marshal.AllocHGlobal(cbTokenIL)
                If pchTokenIL = IntPtr.Zero Then
                    Throw New System.ComponentModel.Win32Exception
                End If

                'Retrieve token elevation information
                If NativeMethods.GetTokenInformation(hToken, NativeMethods.TOKEN_INFORMATION_CLASS.TokenElevation, pchTokenIL, cbTokenIL, cbTokenIL) = False Then
                    Throw New System.ComponentModel.Win32Exception
                End If

                ' The structure is copied out of the unmanaged buffer before the Finally block
                ' frees it, so this read must stay ahead of the cleanup. Any nonzero
                ' TokenIsElevated counts as elevated.
                Return CType(Marshal.PtrToStructure(pchTokenIL, GetType(NativeMethods.TOKEN_ELEVATION)), NativeMethods.TOKEN_ELEVATION).TokenIsElevated <> 0
            Else
                Return True
            End If

        Finally

            'Centralized cleanup for all allocated resources.
            If hToken IsNot Nothing Then
                ' The handle is closed even when OpenProcessToken failed or was never called.
                hToken.Close()
                hToken = Nothing
            End If
            ' On the pre-Vista path, or if OpenProcessToken fails, pchTokenIL is still IntPtr.Zero
            ' and nothing is freed.
            If pchTokenIL <> IntPtr.Zero Then
                Marshal.FreeHGlobal(pchTokenIL)
                pchTokenIL = IntPtr.Zero
                cbTokenIL = 0
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks if the user is using a serialised Pro license, or a Pro trial when trials are allowed
    ''' </summary>
    Public Function IsUsingProLicense() As Boolean

        If GlobalLicenseDetails.FeatureCode = "47" Then 'Pro
            ' AndAlso binds tighter than OrElse, so this reads Serialised OrElse (Trial AndAlso
            ' App_AllowMXBProTrial). A serialised licence passes on its own, and a trial passes
            ' only when the setting allows it.
            If GlobalLicenseDetails.LicenseType = GalleNix.LicenseTypeEnum.Serialised OrElse GlobalLicenseDetails.LicenseType = GalleNix.LicenseTypeEnum.Trial AndAlso My.Settings.App_AllowMXBProTrial = True Then
                Return True
            End If
        End If

        Return False
    End Function

#End Region

End Module
