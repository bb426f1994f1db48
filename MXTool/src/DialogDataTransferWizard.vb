' Declares the designer half of a DevExpress wizard form whose pages cover picking keyboard and
' label designs, reviewing the choice, generating a job and processing it. Controls are grouped by
' wizard page: selection toolbars, a review tree, a posting grid with a progress bar, and a
' completion panel that shows job details and an auto-close notice. Job generation and job
' processing each get their own BackgroundWorker, and three WinForms timers handle time estimates,
' auto-closing and monitoring. Private fields hold the state the pages share: the communication
' type and auto-close flag, the posted job details, the comms timing window and the selected
' scales.
Imports GalleNix
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports Database
Imports JobManager
Imports log4net
Imports System.Threading
Imports Utility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' With disposing False the call comes from the finalizer, so the managed component list is
        ' left alone. components stays Nothing when the designer adds no components, which is why
        ' it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on both the explicit and the finalizer path, after the owned
        ' components, so it releases its own window resources in either case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LayoutControlItem_Toolbar5 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' The keyboard page toolbar carries Select All and Select None buttons. The label page below
    ''' repeats the same layout with its own toolbar and dock control.
    ''' </summary>
    Friend WithEvents Bar_Keyboards As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem_SelectNone_Keyboards As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_SelectAll_Keyboards As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WizardPage6_Label As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LayoutControl_Labels As DevExpress.XtraLayout.LayoutControl
    ''' <summary>
    ''' The label designs appear in a GalleNix flow panel hosted by the layout control, not in a
    ''' DevExpress list. Any code that reads the selection has to go through that panel.
    ''' </summary>
    Friend WithEvents MXFlowLayoutPanel_Labels As GalleNix.MXFlowLayoutPanel
    Friend WithEvents LayoutControlGroup_Labels As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup_LabelDesigns As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_FlowLabels As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StandaloneBarDockControl_Labels As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents LayoutControlItem_Toolbar6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Bar_Labels As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem_SelectNone_Label As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem_SelectAll_Label As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WizardPage7_Review As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPage8_GenerateJob As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPage9_ProcessJob As DevExpress.XtraWizard.WizardPage
    ''' <summary>
    ''' A plain WinForms TreeView, not a DevExpress control, so its node API and images come from
    ''' System.Windows.Forms. ImageList_Main is the image source it can use.
    ''' </summary>
    Friend WithEvents TreeView_Review As System.Windows.Forms.TreeView
    Friend WithEvents ImageList_Main As System.Windows.Forms.ImageList
    ''' <summary>
    ''' DoWork on a BackgroundWorker runs on a thread-pool thread. Controls such as the posting grid
    ''' must only be updated from ProgressChanged or RunWorkerCompleted, which are raised back on
    ''' the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker_GenerateJob As System.ComponentModel.BackgroundWorker
    Friend WithEvents LayoutControl_PostingProgress As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ProgressBarControl_PostingProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents GridControl_JobPosting As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView_JobPosting As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlGroup_GenerateJob As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_GridPosting As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ProgressPosting As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colNetworkDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGenerationState As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAddress As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A picture editor used as the in-grid editor, so a generation state can be shown as an image
    ''' in a column instead of as text.
    ''' </summary>
    Friend WithEvents RepositoryItemPictureEdit_PostingState As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents LabelControl_WizardCompletionState As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlGroup_GenerationProgress As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Kept separate from the generation worker so processing can run and report progress on its
    ''' own bar, ProgressBarControl_ProcessingProgress.
    ''' </summary>
    Friend WithEvents BackgroundWorker_ProcessJob As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBarControl_ProcessingProgress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControl_Completed As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents SimpleButton_ViewDetail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup_Completed As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_StatusMessage As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_ViewDetail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl_Processing As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents TextEdit_JobType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_NoBatches As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit_JobID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_ProcessingProgress As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem_JobID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_NoBatches As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_JobType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem_PostedTime As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly. Ticks are delayed while that thread is busy.
    ''' </summary>
    Friend WithEvents Timer_CommsTimeCalculation As System.Windows.Forms.Timer
    Friend WithEvents DateEdit_PostedTime As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Works together with m_AutoCloseCountdown and Label_Autoclosing, declared below and above, to
    ''' count down before the form closes.
    ''' </summary>
    Friend WithEvents Timer_AutoClose As System.Windows.Forms.Timer
    Friend WithEvents Timer_Monitor As System.Windows.Forms.Timer
    Friend WithEvents Label_Autoclosing As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MxTreeView_NetworkScales As GalleNix.MXTreeView
    Friend WithEvents LayoutControlItem_ScaleTree As DevExpress.XtraLayout.LayoutControlItem

#Region "Constants"

    ''' <summary>
    ''' These values match the Win32 message identifiers for context menu, mouse wheel, mouse
    ''' activate, and non-client left and middle button down. They can be compared against
    ''' Message.Msg in a window procedure.
    ''' </summary>
    Private Const WM_CONTEXTMENU As Int32 = &H7B
    Private Const WM_MOUSEWHEEL As Int32 = &H20A
    Private Const WM_MOUSEACTIVATE As Int32 = &H21
    Private Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Private Const WM_NCMBUTTONDOWN As Int32 = &HA7

    ''' <summary>
    ''' These are display and matching strings for the kinds of data that can be transferred. Under
    ''' VB's default Option Compare Binary, comparing them with = is case-sensitive, so the exact
    ''' text matters.
    ''' </summary>
    Private Const STR_DATA_TYPE_EVERYTHING As String = "Everything"
    Private Const STR_DATA_TYPE_DATABASE As String = "Database"
    Private Const STR_DATA_TYPE_CONFIGURATION As String = "Configuration"
    Private Const STR_DATA_TYPE_KEYBOARD_DESIGNS As String = "Keyboard Designs"
    Private Const STR_DATA_TYPE_LABEL_DESIGNS As String = "Label Designs"
    Private Const STR_DATA_TYPE_MEDIA As String = "Media"

#End Region

#Region "Fields"

    ''' <summary>
    ''' A ReadOnly field can only be set in its declaration or in a constructor. It has no
    ''' initializer here, so it stays Nothing unless a constructor assigns it.
    ''' </summary>
    Private ReadOnly m_WaitDialog As DialogPleaseWait

    ''' <summary>
    ''' The mode of communications selected in the speed dialog, generally USB or radio
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadOnly m_CommunicationType As CommunicationTypeEnum

    ''' <summary>
    ''' A flag to indicate that the wizard should automatically close after successful job generation
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadOnly m_AutoCloseOnSuccess As Boolean

    ''' <summary>
    ''' The object encapsulating the details of a posted job, initialised when the job has been posted
    ''' </summary>
    ''' <remarks></remarks>
    Private m_PostedJobDetails As PostedJobDetails

    ''' <summary>
    ''' The time the comms started (job posting or data preview), used to give feedback to user
    ''' </summary>
    ''' <remarks></remarks>
    Private m_CommsStartTime As Date

    ''' <summary>
    ''' The approximate time the comms will end, used to provide approximate time left on comms
    ''' </summary>
    ''' <remarks></remarks>
    Private m_EstimatedCommsEndTime As Date

    ''' <summary>
    ''' Wait thread for processing information
    ''' </summary>
    ''' <remarks></remarks>
    Private m_WaitDialogCancel As DialogPleaseWait

    ''' <summary>
    ''' The list of scales selected for this Data Transfer
    ''' </summary>
    ''' <remarks></remarks>
    Private m_NetworkScales As List(Of NetworkScale)


    ''' <summary>
    ''' The current count of the autoclosing on success
    ''' </summary>
    ''' <remarks></remarks>
    Private m_AutoCloseCountdown As Integer

    ''' <summary>
    ''' This holds a single NetworkScale, separate from the m_NetworkScales list. It is Nothing
    ''' until assigned, so code must check for Nothing before using it.
    ''' </summary>
    Private m_NetworkScaleToReadFrom As NetworkScale

#End Region

End Class
