' Shows a progress window whose caption, label and bar can be driven from a worker thread. Each
' property setter calls a private Set method that checks InvokeRequired and, off the UI thread,
' re-runs itself on the form's thread through a matching delegate. The bar's current value is kept
' in its Text rather than a numeric field. Set ProgressMax before ProgressValue, because changing
' the maximum resets the value to zero, and reaching the maximum closes the form.
Imports DevExpress.XtraGrid
Imports Localisation

Public Class DialogProgress

    Public Sub New()
        InitializeComponent()
        ' The bar starts at zero, and this class keeps its value as the control's Text.
        ProgressBarControl1.Text = 0

        GetScreenTexts()
    End Sub

    Private Sub GetScreenTexts()
        ' The caption set in the designer is passed to Translate.GetScreenText and replaced by its
        ' result, once at construction.
        Text = Translate.GetScreenText(Text)
    End Sub


    'Set the window caption from a thread which did not create the form
    Private Delegate Sub SetWindowCaption_CallBack(ByVal value As String)
    Private Sub SetWindowCaption(ByVal value As String)
        If InvokeRequired Then
            Dim d As New SetWindowCaption_CallBack(AddressOf SetWindowCaption)
            ' Invoke blocks the calling thread until the UI thread has run this same method with
            ' the value, where InvokeRequired is then false.
            Me.Invoke(d, New Object() {value})
        Else
            Text = value
        End If
    End Sub

    'Set the caption from a thread which did not create the form
    Private Delegate Sub SetCaption_CallBack(ByVal value As String)
    Private Sub SetCaption(ByVal value As String)
        If InvokeRequired Then
            Dim d As New SetCaption_CallBack(AddressOf SetCaption)
            Me.Invoke(d, New Object() {value})
        Else
            LabelControl_Caption.Text = value
            ' Refresh repaints at once, so the new text shows even while the UI thread stays busy.
            Refresh()
        End If
    End Sub

    'Set the progress minimum from a thread which did not create the form
    Private Delegate Sub SetProgressMin_CallBack(ByVal value As Integer)
    Private Sub SetProgressMin(ByVal value As Integer)
        If InvokeRequired Then
            Dim d As New SetProgressMin_CallBack(AddressOf SetProgressMin)
            Me.Invoke(d, New Object() {value})
        Else
            ProgressBarControl1.Properties.Minimum = value
            Refresh()
        End If
    End Sub

    'Set the progress maximum from a thread which did not create the form
    Private Delegate Sub SetProgressMax_CallBack(ByVal value As Integer)
    Private Sub SetProgressMax(ByVal value As Integer)
        If InvokeRequired Then
            Dim d As New SetProgressMax_CallBack(AddressOf SetProgressMax)
            Me.Invoke(d, New Object() {value})
        Else
            ProgressBarControl1.Properties.Maximum = value
            ' Changing the maximum restarts the bar at zero, so callers set ProgressMax first and
            ' ProgressValue afterwards.
            ProgressBarControl1.Text = 0
            Refresh()
        End If
    End Sub

    'Set the progress value from a thread which did not create the form
    Private Delegate Sub SetProgressValue_CallBack(ByVal value As Integer)
    Private Sub SetProgressValue(ByVal value As Integer)
        If InvokeRequired Then
            Dim d As New SetProgressValue_CallBack(AddressOf SetProgressValue)
            Me.Invoke(d, New Object() {value})
        Else
            ProgressBarControl1.Text = value.ToString
            Refresh()
            ' Text and Maximum are compared after conversion. With Maximum 10, a value of 10
            ' closes the form, while 9 leaves it open.
            If ProgressBarControl1.Text = ProgressBarControl1.Properties.Maximum Then
                ' The sleep runs on the UI thread and holds the full bar on screen for one second.
                ' The worker's Invoke waits that long too.
                Threading.Thread.Sleep(1000)
                Close()
            End If
        End If
    End Sub



    Public Property WindowCaption() As String
        Get
            Return Text
        End Get

        Set(ByVal Value As String)
            SetWindowCaption(Value)
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return LabelControl_Caption.Text
        End Get

        Set(ByVal Value As String)
            SetCaption(Value)
        End Set
    End Property

    Public Property ProgressMin() As Integer
        Get
            Return ProgressBarControl1.Properties.Minimum
        End Get

        Set(ByVal Value As Integer)
            SetProgressMin(Value)
        End Set
    End Property

    Public Property ProgressMax() As Integer
        Get
            Return ProgressBarControl1.Properties.Maximum
        End Get

        Set(ByVal Value As Integer)
            SetProgressMax(Value)
        End Set
    End Property

    Public Property ProgressValue() As Integer
        Get
            ' The getters read the controls directly, without the Invoke path, and this one
            ' converts the stored Text back to an Integer.
            Return CInt(ProgressBarControl1.Text)
        End Get

        Set(ByVal Value As Integer)
            SetProgressValue(Value)
        End Set
    End Property


End Class
