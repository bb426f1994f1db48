' Declares the types shared across the partial class DialogDataTransferWizard: enumerations for
' the kind of scale operation, image-list positions, scale-tree levels and processing states, plus
' delegate signatures. Most delegates pair a control with a value to apply to it, and one returns
' a Boolean from a dialog shown against an owner window.
Imports System.Data.Entity
Imports System.Data.SqlClient

Imports log4net

Imports Ionic.Zip

Imports GalleNix

Imports Database
Imports Database.DB_Connections
Imports Database.MXTables
Imports Database.SmartUserData

Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraWizard

Imports Driver_Adapter
Imports Driver_Adapter.Driver_Base_Module

Imports JobManager
Imports JobManager.DB

Imports MXBusiness.MXCommonLibrary.MX_Globals
Imports MXTool.My.Resources

Partial Public Class DialogDataTransferWizard

    Inherits XtraForm

    ''' <summary>
    ''' The 18 members take the values 0 through 17 in declaration order, so inserting or reordering
    ''' members changes the number behind any stored or compared value.
    ''' </summary>
    Public Enum CommunicationTypeEnum
        Send
        Receive
        ReceiveAutomatic
        SendChanges
        CollectTotals
        ReprocessTotals
        SetDateAndTime
        RebootWarm
        RebootCold
        DeleteItemFile
        DiagnosticsLogs
        AssetDetails
        DetectScale
        CollectEventLogs
        SynchPlu
        UpgradeFirmware
        UpgradeApplication
        UpgradeOperatingSystem
    End Enum

    ''' <summary>Positions of the images LoadImages adds to ImageList_Main.</summary>
    Private Enum Images
        ''' <summary>
        ''' Each member's value is its index, from Database at 0 to PriceScale at 8, so the order
        ''' must match the order in which images are added.
        ''' </summary>
        Database
        Gear
        Media
        Keyboard
        Label
        Target
        Band16x16
        Store16x16
        PriceScale
    End Enum

    ''' <summary>Levels of the scale tree in receive mode (TreeNode.Level).</summary>
    Private Enum NodeLevels
        ''' <summary>
        ''' Values 0, 1 and 2 line up with TreeNode.Level, where root nodes are level 0 and a scale
        ''' node sits two levels below its network type.
        ''' </summary>
        NetworkType
        Network
        Scale
    End Enum

    Public Enum ProcessingStateEnum
        BatchGenerationPending
        BatchGenerationCancelled
        BatchGenerationCompleted
        BatchGenerationCompletedNoInstructions
        BatchGenerationFailed
        JobProcessingCancelled
        JobProcessingCompleted
        JobProcessingFailed
    End Enum

    ''' <summary>
    ''' Because userStateData is ByRef, a handler can replace the state object and the caller sees
    ''' the new reference.
    ''' </summary>
    Public Delegate Sub ProcessResponse(ByVal Batch As BATCH, ByRef userStateData As Object, ByVal shortTableName As String, ByVal Response As Driver_Adapter.Response)

    Private Delegate Sub CheckAllItems_CallBack(ByVal CLB As CheckedListBoxControl, ByVal Checked As CheckState)
    Public Delegate Sub SetControlText_CallBack(ByVal labelControl As LabelControl, ByVal text As String)
    Public Delegate Sub SetNextPage_CallBack(ByVal nextPage As BaseWizardPage)
    Private Delegate Sub SetProgressBarMaximum_CallBack(ByVal PB As ProgressBarControl, ByVal MaxValue As Integer)
    Private Delegate Sub SetSetGridDataSource_CallBack(ByVal GC As GridControl, ByVal DataSource As Object)
    ''' <summary>
    ''' Takes the owner window and returns a Boolean rather than a DialogResult.
    ''' </summary>
    Private Delegate Function ShowDialog_CallBack(ByVal owner As IWin32Window) As Boolean

End Class
