' Lets the user pick a firmware file, scan the network for scales and build the list of scales to
' upgrade. Each selected scale becomes an UpgradeDataSource row in m_UpgradeDataSource, and that
' one list is bound to both the selection grid and the confirmation grid. Rows derive their
' display columns from the scanned asset and read the target version from the owning dialog.
' RunWizard shows the dialog modally and disposes it when it closes.
Imports System.Windows.Forms

Imports MXUtilities
Imports MxFirmwareUpdate
Imports System.ComponentModel
Imports Database
Imports MX_Tool
Imports Utilities
Imports System.IO
Imports System.ServiceModel
Imports GalleNix
Imports Localisation
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports Utilities.ThreadOperations
Imports DevExpress.XtraEditors.Controls
Imports MXBusiness.BackupAndRestore
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Imports Database_Editor.ScaleDetector
Imports MXBusiness.ScaleConstants

Partial Public Class DialogUpgradeWizard
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Controls "

#End Region ' Controls

#Region " Fields "

#End Region

#Region " Logger "

#End Region ' Logger

#Region " Method Declarations "
#Region " Select Firmware File "

    ''' <summary>
    ''' The previous folder is used only if it is non-empty and still exists. Cancelling the dialog
    ''' leaves the setting, the stored file name and the shown text unchanged.
    ''' </summary>
    Private Sub SelectFirmwareLocation()

        ' Set the initial directory
        If MXSettings.App_LastFirmwareLocation <> "" AndAlso _
            Directory.Exists(MXSettings.App_LastFirmwareLocation) Then
            OpenFileDialog_Firmware.InitialDirectory = MXSettings.App_LastFirmwareLocation
        End If
        If (OpenFileDialog_Firmware.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            'Remember the last location for next time
            MXSettings.App_LastFirmwareLocation = Path.GetDirectoryName(OpenFileDialog_Firmware.FileName)
            MXSettings.SaveSettings()

            ' The path is kept in the field as well as shown in the button edit, so later code
            ' does not have to read it back from the control.
            m_FirmwareFileName = OpenFileDialog_Firmware.FileName
            ButtonEdit_Firmware.Text = OpenFileDialog_Firmware.FileName


        End If

    End Sub
#End Region ' Select Firmware File
    ''' <summary>
    ''' Adds a scanned scale to the upgrade list. An unsupported scale only triggers a warning and
    ''' turns backup off; it is still added.
    ''' </summary>
    Private Sub AddAsset(scaleNode As ScannedAsset)

        If Not scaleNode.Supported Then
            ABMessageBox.ShowNoTranslate(String.Format(Translate.GetScreenText("Scale {0} is not supported. Therefore data cannot be backed up from it."), scaleNode.Text), Translate.GetScreenText("Unsupported Scale"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.WARNING)
            CheckEdit_Backup.Checked = False
        End If

        ' A scale that is already selected is ignored, so the list holds no duplicates.
        If isScaleSelected(scaleNode.Asset) Then
            Return
        End If

        ' If a remote-control session on the scale cannot be stopped, the scale is not added.
        If Not EditorManager.StopRemoteControlSession(scaleNode.MxBusinessScaleType, scaleNode.Asset.ActiveIPAddress) Then

            Return
        End If

        Dim newNetworkScale As Database.NetworkScale
        ' Without a NetworkScale in Tag, one is built from the asset and given network ID 1.
        ' Otherwise the tagged instance is reused as it is.
        If scaleNode.Tag Is Nothing Then
            newNetworkScale = scaleNode.Asset.GetNetworkScale()
            newNetworkScale.NetworkID = 1
        Else
            newNetworkScale = CType(scaleNode.Tag, Database.NetworkScale)
        End If
        m_UpgradeDataSource.Add(New UpgradeDataSource(Me, scaleNode.Asset, newNetworkScale))

        ' Both grids share the same list instance. Each is rebound and refreshed so that the
        ' selection page and the confirmation page show the new row.
        GridControl_SelectedScales.DataSource = m_UpgradeDataSource
        GridControl_SelectedScales.RefreshDataSource()
        GridView_SelectedScales.BestFitColumns()


        GridControl_Confirm.DataSource = m_UpgradeDataSource
        GridControl_Confirm.RefreshDataSource()
        GridView_Confirm.BestFitColumns()

    End Sub
    ''' <summary>
    ''' Each caption is replaced by the translation of its current text, which means the designer
    ''' text serves as the lookup key.
    ''' </summary>
    Private Sub GetScreenTexts()

        Text = Translate.GetScreenText(Text)

        OpenFileDialog_Firmware.Title = Translate.GetScreenText(OpenFileDialog_Firmware.Title)
        FolderBrowserDialog_SaveProjects.Description = Translate.GetScreenText(FolderBrowserDialog_SaveProjects.Description)

        WizardControlUpgrade.Text = Translate.GetScreenText(WizardControlUpgrade.Text)

        'pages
        WelcomeWizardPage_Upgrade.Text = Translate.GetScreenText(WelcomeWizardPage_Upgrade.Text)
        WelcomeWizardPage_Upgrade.ProceedText = Translate.GetScreenText(WelcomeWizardPage_Upgrade.ProceedText)

        For Each page As BaseWizardPage In WizardControlUpgrade.Pages
            ' The exact type test translates only plain WizardPage pages. Pages of other types,
            ' such as the welcome page handled above, are skipped.
            If page.GetType Is GetType(WizardPage) Then
                page.Text = Translate.GetScreenText(page.Text)
            End If
        Next

        'layout controls
        Globals.GetScreenTextsRecurse(LayoutControl1_SelectedScales)
        Globals.GetScreenTextsRecurse(LayoutControl2_Firmware)

        'grid columns
        For Each col As GridColumn In GridView_Confirm.Columns
            col.Caption = Translate.GetScreenText(col.Caption)
        Next
        For Each col As GridColumn In GridView_Progress.Columns
            col.Caption = Translate.GetScreenText(col.Caption)
        Next

        'get screen description for combo box items
        For Each item As ImageComboBoxItem In RepositoryItemImageComboBox_Status.Items
            item.Description = Translate.GetScreenText(item.Description)
        Next
        For Each item As ImageComboBoxItem In RepositoryItemImageComboBox_Status2.Items
            item.Description = Translate.GetScreenText(item.Description)
        Next

        For Each btn As EditorButton In RepositoryItemButtonEdit_Detail.Buttons
            btn.Caption = Translate.GetScreenText(btn.Caption)
        Next

    End Sub

    Private Sub SimpleButton_cancel_Click(sender As Object, e As EventArgs) Handles SimpleButton_cancel.Click
        ' Before an upgrader exists, this click has no effect here.
        If m_upgrader IsNot Nothing Then
            m_upgrader.Cancel()
        End If
    End Sub

    Private Sub SimpleButton_Save_Click(sender As Object, e As EventArgs) Handles SimpleButton_Save.Click
        AskSaveProjects()
        ' Save stays enabled only while projects still need saving after the prompt.
        SimpleButton_Save.Enabled = isProjectsNeedSaving
    End Sub

    Private Sub button_DebugLogNow_Click(sender As Object, e As EventArgs) Handles button_DebugLogNow.Click
        JobManager.JobUpgrade.DebugLogNow()
    End Sub

    ''' <summary>
    ''' Shows the wizard modally over the given window. Using disposes the form once the dialog
    ''' closes.
    ''' </summary>
    Public Shared Sub RunWizard(parentWindow As IWin32Window, adhoc As Boolean)

        Using dialogUpg As New DialogUpgradeWizard(adhoc)
            dialogUpg.ShowDialog(parentWindow)
        End Using
    End Sub

    Private Sub SimpleButton_Rescan_Click(sender As Object, e As EventArgs) Handles SimpleButton_Rescan.Click

        Try
            ScanScales()
        Catch ex As Exception
            ' Scan failures are logged and shown to the user rather than escaping the click
            ' handler.
            m_Logger.Error(ex)
            Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub
    Private Sub ScanScales()

        ' Runs the scan behind a wait dialog, then rebuilds the detected-scales tree from the
        ' scanned results.
        Dim scaleDetector As Database_Editor.ScaleDetector = DialogFirstRunWizard.ScanWithWaitDialog(Me, Nothing, Nothing, True, True)

        DialogFirstRunWizard.LoadTreeview(TreeView_DetectedScales, scaleDetector.getScannedScales)

    End Sub


#End Region ' Method   Declarations


#Region " Class UpgradeDataSource "

    ''' <summary>
    ''' One grid row per selected scale. Read-only columns are computed on each read from the
    ''' scanned asset and the dialog.
    ''' </summary>
    Private Class UpgradeDataSource


        Enum UpgradeStatusEnum
            InProgress1
            InProgress2
            Complete
            Failed
            Cancelled
        End Enum

        Sub New(container As DialogUpgradeWizard, scannedScale As Asset_Scanner.Asset, networkScale As NetworkScale)
            Me.container = container
            Me.scannedScale = scannedScale
            Me.networkScale = networkScale
        End Sub

        Private container As DialogUpgradeWizard
        Property Progress As Integer = 0

        Property ProgressText As String = ""
        Property NewVersion As String = ""
        Property scannedScale As Asset_Scanner.Asset
        Property networkScale As NetworkScale

        ''' <summary>
        ''' Returns eStatus as a number: InProgress1 is 0, InProgress2 is 1, Complete is 2, Failed
        ''' is 3 and Cancelled is 4.
        ''' </summary>
        ReadOnly Property Status As Integer
            Get
                Return eStatus
            End Get
        End Property

        ReadOnly Property NetworkID As String
            Get
                ' Shows the scanned asset's port, not the NetworkID of the attached NetworkScale.
                Return scannedScale.Port.ToString
            End Get
        End Property


        ReadOnly Property Type As String
            Get
                Return ScannedAsset.GetMxBusinessScaleType(scannedScale.Type)
            End Get
        End Property

        ReadOnly Property Version As String
            Get
                Return scannedScale.Version
            End Get
        End Property

        ReadOnly Property Address As String
            Get
                ' Joins the active IP address and the host port with a colon.
                Return scannedScale.ActiveIPAddress & ":" & scannedScale.HostPort
            End Get
        End Property

        ReadOnly Property TargetVersion As String
            Get
                ' Read from the dialog on each access, so every row shows the current target
                ' version whenever the grid refreshes.
                Return container.m_TargetVersion
            End Get
        End Property

        ''' <summary>
        ''' A new row starts in the first in-progress state until its status is changed.
        ''' </summary>
        Property eStatus As UpgradeStatusEnum = UpgradeStatusEnum.InProgress1
    End Class

#End Region ' Class UpgradeDataSource

End Class
