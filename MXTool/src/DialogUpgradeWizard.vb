' Declares part of an XtraForm-based dialog, with its designer-placed controls alongside private
' fields for an upgrader object, a list of upgrade data rows, two file names, a target version
' string and two flags.
Imports Microsoft.Win32
Imports System.Collections.Generic
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors.Controls
Imports MXTool.My.Resources
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors
Imports MXTool.Serializer
Imports Ionic.Zip
Imports System.Security.AccessControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DialogUpgradeWizard
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so handlers bound with Handles clauses follow
    ''' whatever control is assigned to each field.
    ''' </summary>
    Friend WithEvents OpenFileDialog_Firmware As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SimpleButton_cancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn3_TargetVersion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents button_DebugLogNow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton_Rescan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem

    Private m_upgrader As ScaleUpgrader
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Private m_adhocMode As Boolean

    ''' <summary>
    ''' Starts as Nothing, so the list must be created before any rows are added to it.
    ''' </summary>
    Private m_UpgradeDataSource As List(Of UpgradeDataSource)
    Private m_FirmwareFileName As String
    Private m_backupFileName As String

    Private m_ProjectsSaved As Boolean
    Private m_TargetVersion As String

End Class
