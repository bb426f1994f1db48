' A modal wait dialog that shows a caption and a description. It can close itself after a timeout
' in milliseconds, or, when built for background use, poll a shared flag and close once it is set.
' Other threads update its text through SetCaption and SetDescription, which move the update onto
' the dialog's own thread.
Imports Localisation
Public Class DialogPleaseWait

    Public Sub New(Optional ByVal ShowOnBackgroundThread As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Timeout = 0 'zero timeout means no timeout.

        Me.LabelControl_Caption.Text = ""
        Me.LabelControl_Description.Text = ""

        Text = Translate.GetScreenText(Text)
        ' CloseDialog is shared, so resetting it here also clears a close request still pending
        ' for any other open instance.
        CloseDialog = False

        If ShowOnBackgroundThread Then
            ' Each tick checks the shared flag. Without this timer, setting CloseDialog has no
            ' effect on this dialog.
            Timer_CheckForClose.Enabled = True
            Timer_CheckForClose.Start()
        End If


    End Sub
    Public Sub New(ByVal TimeOut As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Timeout = TimeOut 'zero timeout means no timeout.

        Me.LabelControl_Caption.Text = ""
        Me.LabelControl_Description.Text = ""

        Text = Translate.GetScreenText(Text)
        ' This constructor never starts Timer_CheckForClose, so this instance ignores CloseDialog.
        CloseDialog = False

    End Sub
    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As DialogResult

        ' With no owner, the dialog centres on the screen instead of on a parent.
        If owner IsNot Nothing Then
            Me.StartPosition = FormStartPosition.CenterParent
            Return MyBase.ShowDialog(owner)
        Else
            Me.StartPosition = FormStartPosition.CenterScreen
            Return MyBase.ShowDialog()
        End If

    End Function

    Private Sub DialogPleaseWait_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.BringToFront()

        ' The timer starts only once the dialog is shown, so the timeout counts from display. For
        ' example, Timeout 3000 closes it about three seconds after Shown. Zero or a negative
        ' value leaves it open.
        If Me.Timeout > 0 Then
            Me.Timer_AutoClose.Interval = Me.Timeout
            Me.Timer_AutoClose.Enabled = True
        End If

    End Sub

    Private Sub Timer_AutoClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_AutoClose.Tick

        Me.Close()

    End Sub
    Private Sub Timer_CheckForClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckForClose.Tick
        If CloseDialog = True Then Me.Close()
    End Sub

    Private Delegate Sub SetDescription_CallBack(ByVal Description As String)
    Private Delegate Sub SetCaption_CallBack(ByVal Caption As String)

    Public Sub SetDescription(ByVal Description As String)

        ' From another thread, the method calls itself again on the dialog's thread through
        ' Invoke, which waits until the label is set.
        If Me.InvokeRequired Then

            Dim SetTitleCallback As New SetDescription_CallBack(AddressOf SetDescription)
            Me.Invoke(SetTitleCallback, New Object() {Description})

        Else
            Me.Description = Description
        End If

    End Sub

    Public Sub SetCaption(ByVal Caption As String)

        If Me.InvokeRequired Then

            Dim SetTitleCallback As New SetDescription_CallBack(AddressOf SetCaption)
            Me.Invoke(SetTitleCallback, New Object() {Caption})

        Else
            Me.Caption = Caption
        End If

    End Sub


    Public Property Caption() As String
        Get
            Return LabelControl_Caption.Text
        End Get
        Set(ByVal value As String)
            LabelControl_Caption.Text = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return LabelControl_Description.Text
        End Get
        Set(ByVal value As String)
            LabelControl_Description.Text = value
        End Set
    End Property

    Public Property Timeout As Integer

    ''' <summary>
    ''' Setting this to True from any thread closes each background-polling dialog at its next tick.
    ''' </summary>
    Public Shared Property CloseDialog As Boolean

End Class
