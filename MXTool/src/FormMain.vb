' Declares the constants and instance fields for this part of the partial FormMain class, as state
' shared across its other parts.
Imports System.Security.Cryptography
Imports System.Threading
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MXBusiness.Messaging
Imports MXBusiness.Scales.ScaleVersionManagement
Imports MXCommon
Imports MXCommon.Database_Edit
Imports MXCommon.DirectoriesAndFiles.Archives
Imports MXCommon.DirectoriesAndFiles.ZipFiles
Imports MXCommon.Excel
Imports GalleNix
Imports MXtoRUA

Partial Class FormMain

    Private Const STR_SPLASH_FILENAME As String = "Splash.exe"
    Private Const STR_META_DATA As String = "META_DATA"
    Private Const STR_START_DATE As String = "START_DATE"
    Private Const STR_END_DATE As String = "END_DATE"
    Private Const STR_JETBLUE As String = "jetblue"

    ''' <summary>
    ''' Read as milliseconds, the unit System.Timers.Timer uses for intervals, 120000 is two
    ''' minutes.
    ''' </summary>
    Private Const INT_AUTOSAVE_PERIOD As Integer = 120000

    ''' <summary>
    ''' ReadOnly, so it can be set only in its declaration or a constructor.
    ''' </summary>
    Private ReadOnly m_HelpFileLocation As String

    Private m_ThumbnailType As ThumbnailTypeEnum
    Private m_ClickedThumb As Thumbnail
    Private m_PopupAlertButton As SimpleButton
    Private m_IsActive As Boolean
    Private m_MXiExportOk As Boolean
    ''' <summary>
    ''' Raises Elapsed on a thread-pool thread unless SynchronizingObject is set, so handlers that
    ''' touch controls must marshal to the UI thread.
    ''' </summary>
    Private m_AutoSaveTimer As Timers.Timer

End Class
