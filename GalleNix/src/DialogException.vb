' Shows an exception to the user in a modal form, filling its size, short message, detail text and
' Retry button from the exception before display. Both ShowDialog overloads first send an
' ApplicationException to a plain warning box and return OK without showing the form; the
' ownerless overload does this only when FullView is False. Otherwise each overload sets the start
' position, calls SetText and then shows the form. Captions are translated once in the
' constructor, and the Retry button sets the returned result.
Imports Localisation

Public Class DialogException

#Region "Interface EXCEPTION"
    ''' <summary>
    ''' Captions are translated once per instance, before any exception text is set.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        GetScreenTexts()
    End Sub

    ''' <summary>
    ''' With FullView True, an ApplicationException gets the full form instead of the warning box;
    ''' the result is then the form's own DialogResult.
    ''' </summary>
    Public Overloads Function ShowDialog(ex As Exception, Optional ByVal Retry As Boolean = False,
                                         Optional ByVal FullView As Boolean = False) As System.Windows.Forms.DialogResult
        ' A failing statement is skipped and execution continues with the next one.
        On Error Resume Next

        If FullView = False Then
            If TypeOf ex Is ApplicationException Then
                Dim Message = ex.Message
                If ex.InnerException IsNot Nothing Then
                    ' Example: message "Save failed" with inner message "Disk full" gives two
                    ' lines, the second being "(Disk full)".
                    Message = Message & vbCrLf & "(" & ex.InnerException.Message & ")"
                End If
                ' Returning OK lets callers treat the warning box like a closed dialog.
                GalleNix.ABMessageBox.ShowNoTranslate(Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return Windows.Forms.DialogResult.OK
            End If
        End If

        Me.StartPosition = FormStartPosition.CenterScreen
        SetText(ex, Retry)
        Me.BringToFront()
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' This overload has no FullView switch, so every ApplicationException goes to the warning box
    ''' and the form is centred on the owner otherwise.
    ''' </summary>
    Public Overloads Function ShowDialog(owner As System.Windows.Forms.IWin32Window, ex As Exception, Optional ByVal Retry As Boolean = False) As System.Windows.Forms.DialogResult
        On Error Resume Next

        If TypeOf ex Is ApplicationException Then
            Dim Message = ex.Message
            If ex.InnerException IsNot Nothing Then
                Message = Message & vbCrLf & "(" & ex.InnerException.Message & ")"
            End If
            GalleNix.ABMessageBox.ShowNoTranslate(Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Windows.Forms.DialogResult.OK
        End If

        Me.StartPosition = FormStartPosition.CenterParent
        SetText(ex, Retry)
        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub SetText(ex As Exception, Retry As Boolean)
        ' The 166-pixel height is reached only through the ownerless overload with FullView True,
        ' because the owner overload never passes an ApplicationException here.
        If TypeOf ex Is ApplicationException And ex.InnerException Is Nothing Then
            Me.Size = New System.Drawing.Size(681, 166)     ' Non-Customized Business Layer Message
        Else
            Me.Size = New System.Drawing.Size(681, 332)     ' Normal View
        End If

        Dim Message = ex.Message
        If ex.InnerException IsNot Nothing Then
            Message = Message & vbCrLf & "(" & ex.InnerException.Message & ")"
        End If

        Me.LabelControl_Short.Text = Message
        ' The detail text grows by one headed block per property, each followed by a blank line;
        ' every later step passes the text so far as {0}.
        Me.MemoEdit1.Text = String.Format("ex.Data{0}{1}{0}{0}", vbCrLf, ex.Data)
        If ex.InnerException IsNot Nothing Then
            Me.MemoEdit1.Text = String.Format("{0}ex.InnerException{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.InnerException)
        End If
        Me.MemoEdit1.Text = String.Format("{0}ex.Source{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.Source)
        Me.MemoEdit1.Text = String.Format("{0}ex.StackTrace{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.StackTrace)
        Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite)
        ' TargetSite is Nothing for an exception that was never thrown, so its members are read
        ' only when it is present.
        If ex.TargetSite IsNot Nothing Then
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.DeclaringType{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.DeclaringType)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.GetMethodBody{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.GetMethodBody)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.GetParameters{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.GetParameters)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.GetType{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.GetType)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.Module{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.Module)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.Name{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.Name)
            Me.MemoEdit1.Text = String.Format("{0}ex.TargetSite.ReflectedType{1}{2}{1}{1}", Me.MemoEdit1.Text, vbCrLf, ex.TargetSite.ReflectedType)
        End If

        ' SelectionLength 0 keeps the full exception text from appearing selected.
        Me.MemoEdit_Exception.Text = ex.ToString
        Me.MemoEdit_Exception.SelectionLength = 0

        ' The Retry result can only come back when the caller asked for this button.
        Me.SimpleButton_Retry.Visible = Retry

        Me.SimpleButton_OK.Focus()
    End Sub
#End Region

#Region "Meldingen MESSAGEBOX"
    Private Sub SimpleButton_Retry_Click(sender As Object, e As EventArgs) Handles SimpleButton_Retry.Click
        ' Setting DialogResult closes the modal form and makes ShowDialog return Retry.
        Me.DialogResult = Windows.Forms.DialogResult.Retry
    End Sub
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Each designer caption serves as its own lookup key for the translated text.
    ''' </summary>
    Private Sub GetScreenTexts()

        Me.Text = Translate.GetScreenText(Me.Text)
        Me.xtraTabPage_Message.Text = Translate.GetScreenText(Me.xtraTabPage_Message.Text)
        Me.xtraTabPage_Detail.Text = Translate.GetScreenText(Me.xtraTabPage_Detail.Text)

        Me.SimpleButton_OK.Text = Translate.GetScreenText(Me.SimpleButton_OK.Text)
        Me.SimpleButton_Retry.Text = Translate.GetScreenText(Me.SimpleButton_Retry.Text)

    End Sub
#End Region

End Class
