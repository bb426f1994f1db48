' Part of the data transfer wizard form: it holds a shared logger and translated caption strings,
' and keeps the auto-close countdown from finishing once the user interacts with the form.
' Interaction is detected in the window procedure, which clears the countdown label, stops the
' auto-close timer and starts the monitor timer. Fields hold the wizard's processing and job
' state.
Imports log4net
Imports System.ComponentModel
Imports System.ServiceModel
Imports Database
Imports GalleNix
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports Localisation
Imports DevExpress.XtraEditors.Repository
Imports WeifenLuo.WinFormsUI.Docking


Partial Public Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DialogDataTransferWizard))

    ''' <summary>
    ''' Shared ReadOnly captions are translated once, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly STR_NEXT As String = Translate.GetScreenText("Next >")

    Private Shared ReadOnly STR_START_TRANSFER As String = Translate.GetScreenText("Start Transfer >")

    Private Shared ReadOnly STR_POSTING_PROGRESS_CAPTION As String = Translate.GetScreenText("Generated {0} of {1} batches")
    ''' <summary>
    ''' {0} is processed count, {1} total and {2} estimated completion, e.g. "Processed 5 of 20
    ''' instructions. Estimated completion time …"; the short form omits {2}.
    ''' </summary>
    Private Shared ReadOnly STR_PROCESSING_PROGRESS_CAPTION As String = Translate.GetScreenText("Processed {0} of {1} instructions. Estimated completion time {2}")
    Private Shared ReadOnly STR_PROCESSING_PROGRESS_CAPTION_SHORT As String = Translate.GetScreenText("Processed {0} of {1} instructions.")
    Private Shared ReadOnly STR_COMPLETION_CAPTION As String = Translate.GetScreenText("Calculating...")

    ''' <summary>
    ''' We override the window process to cancel the autoclose of the form when the user interacts with it
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Protected Overrides Sub WndProc(ByRef M As System.Windows.Forms.Message)

        ' Mouse activation, wheel, non-client button presses and context menu requests count as
        ' user interaction.
        Select Case M.Msg
            Case WM_MOUSEACTIVATE,
                WM_MOUSEWHEEL,
                WM_NCLBUTTONDOWN,
                WM_NCMBUTTONDOWN,
                WM_CONTEXTMENU

                ' A fully transparent form (opacity 0) does not cancel auto-close.
                If Me.Opacity <> 0.0 Then

                    Me.Label_Autoclosing.Text = ""
                    Me.Timer_AutoClose.Stop()
                    Me.Timer_Monitor.Start()

                End If

        End Select

        ' Always forwarded, so the base form still handles every message.
        MyBase.WndProc(M)

    End Sub

#Region "Initialisation & Finalisation"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Starts empty rather than Nothing, so callers can add without a null check.
    ''' </summary>
    Private m_NetworkScalesNoSerial As List(Of NetworkScale) = New List(Of NetworkScale)
    Private m_ProcessingState As ProcessingStateEnum = DialogDataTransferWizard.ProcessingStateEnum.BatchGenerationPending
    ''' <summary>
    ''' The job state starts as Unprocessed.
    ''' </summary>
    Private m_JobState As JobManager.JobProcessor.JobStateEnum = JobManager.JobProcessor.JobStateEnum.Unprocessed

End Class
