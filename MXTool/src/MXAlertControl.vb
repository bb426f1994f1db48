Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.IO
Imports GalleNix
Imports JobManager
Imports Database

''' <summary>
''' Shows one stored alert record as a panel with its caption, date and message, and offers buttons
''' to view, save, email or acknowledge the result file stored with it. The alert constructor fills
''' the labels and disables the file buttons when the database returns no file for the alert, while
''' the parameterless constructor leaves AlertRecord empty so that View asks for a results file on
''' disk instead. Each file action fetches a fresh copy of the stored file from the database and
''' deletes whatever copy is left when it finishes. Viewing unzips the first entry of that file and
''' deserialises an Exception from it through ResultsBinder, which admits only exception-related
''' types. Every button raises ButtonClicked before doing its work, and acknowledging deletes the
''' alert and disposes the control.
''' </summary>
Public Class MXAlertControl

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXAlertControl))

    Public Event ButtonClicked(sender As Object, e As EventArgs)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        GetScreenTexts()

        ' View is wired by AddHandler rather than Handles, and each constructor adds it exactly
        ' once, so one click runs the handler once.
        AddHandler SimpleButton_View.Click, AddressOf SimpleButton_View_Click
    End Sub

    Public Sub New(AlertRecord As MXAlert)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AlertRecord = AlertRecord
        ' The caption is chosen by ActionType first; the License caption applies only when the
        ' action type is none of the three listed, e.g. a License alert with ActionType
        ' BackupDatabase still reads "Scheduled Backup Error".
        Select Case AlertRecord.ActionType
            Case GalleNix.ScheduledTask.Type.CollectTotals
                LabelControl_Caption.Text = Localisation.Translate.GetScreenText("Scheduled Totals Collection Error")
            Case GalleNix.ScheduledTask.Type.BackupDatabase
                LabelControl_Caption.Text = Localisation.Translate.GetScreenText("Scheduled Backup Error")
            Case GalleNix.ScheduledTask.Type.DetectScales
                LabelControl_Caption.Text = Localisation.Translate.GetScreenText("Scale Detection Error")
            Case Else
                If AlertRecord.AlertType = MXAlert.AlertTypeEnum.License Then
                    LabelControl_Caption.Text = Localisation.Translate.GetScreenText("License Error")
                Else
                    LabelControl_Caption.Text = Localisation.Translate.GetScreenText("Unknown Action Error")
                End If
        End Select

        LabelControl_Date.Text = AlertRecord.AlertDate.ToString(Globalization.DateTimeFormatInfo.CurrentInfo.RFC1123Pattern)

        LabelControl_Message.Text = AlertRecord.Message
        LabelControl_Message.ToolTip = AlertRecord.Message

        ' The returned path is only used to learn whether a file is stored; each button fetches
        ' its own copy later, so this one is deleted at once, and a Nothing result leaves only
        ' Acknowledge usable.
        Dim filename As String = SQLCEDatabaseFunctions.GetAlertBLOB(AlertRecord.ID)
        If filename Is Nothing Then
            SimpleButton_View.Enabled = False
            SimpleButton_Email.Enabled = False
            SimpleButton_Save.Enabled = False
        Else
            File.Delete(filename)
        End If

        GetScreenTexts()

        AddHandler SimpleButton_View.Click, AddressOf SimpleButton_View_Click
    End Sub

    Private Sub MXAlertControl_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Parent.Focus()
    End Sub


    Private Sub MXAlertControl_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Try
            ' The flag is set only after the database reports success, so a failed update is
            ' retried on the next paint; errors are logged rather than thrown because this runs
            ' inside painting.
            If Not AlertRecord.Displayed Then
                If SQLCEDatabaseFunctions.MarkAlertAsDisplayed(AlertRecord.ID) Then
                    AlertRecord.Displayed = True
                End If
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try

    End Sub


#Region "Button Process Functions"

    Private Sub SimpleButton_Acknowledge_Click(sender As Object, e As EventArgs) Handles SimpleButton_Acknowledge.Click
        Cursor = Cursors.WaitCursor
        ' ButtonClicked is raised before the confirmation, so listeners hear of the click even
        ' when the user answers No.
        RaiseEvent ButtonClicked(sender, New EventArgs)
        Try
            If GalleNix.ABMessageBox.Show("Acknowledging this alert will remove it permanantly are you sure?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Acknowledge()
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the exception stored with the alert (or, for a control made empty, one loaded from a file).
    ''' </summary>
    Private Sub SimpleButton_View_Click(sender As Object, e As EventArgs)
        RaiseEvent ButtonClicked(sender, New EventArgs)
        Dim Filename_Results As String = Nothing
        Try
            ' AlertRecord is Nothing only for a control built with the parameterless constructor,
            ' which has no stored file and so reads one from disk.
            If AlertRecord Is Nothing Then
                LoadFromFile()
            Else
                Filename_Results = SQLCEDatabaseFunctions.GetAlertBLOB(AlertRecord.ID)
                ShowExceptionDetails(Filename_Results)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' Only the copy fetched from the database is removed; a file picked through
            ' LoadFromFile is never deleted.
            If Filename_Results IsNot Nothing AndAlso File.Exists(Filename_Results) Then File.Delete(Filename_Results)
        End Try
    End Sub

    Private Sub SimpleButton_Save_Click(sender As Object, e As EventArgs) Handles SimpleButton_Save.Click
        Cursor = Cursors.WaitCursor
        RaiseEvent ButtonClicked(sender, New EventArgs)
        Dim Filename_Results As String = ""
        Dim Filename_Saved_Results As String
        Try

            ' Exception and License alerts are saved as .mex, every other alert type as .mcr.
            If AlertRecord.AlertType = MXAlert.AlertTypeEnum.Exception Or AlertRecord.AlertType = MXAlert.AlertTypeEnum.License Then
                SaveFileDialog_Results.Filter = "MX Alert Results|*.mex"
            Else
                SaveFileDialog_Results.Filter = "MX Comms Results|*.mcr"
            End If

            If SaveFileDialog_Results.ShowDialog() = DialogResult.OK Then

                Filename_Saved_Results = SaveFileDialog_Results.FileName

                Filename_Results = SQLCEDatabaseFunctions.GetAlertBLOB(AlertRecord.ID)
                If File.Exists(Filename_Saved_Results) Then File.Delete(Filename_Saved_Results)
                ' The temporary copy is moved, not copied, so after success it no longer exists at
                ' its old path and the Finally cleanup has nothing to delete; if the move fails,
                ' that cleanup removes the copy.
                File.Move(Filename_Results, SaveFileDialog_Results.FileName)
                ABMessageBox.Show("Details saved", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            If File.Exists(Filename_Results) Then File.Delete(Filename_Results)
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub SimpleButton_Email_Click(sender As Object, e As EventArgs) Handles SimpleButton_Email.Click
        Cursor = Cursors.WaitCursor
        RaiseEvent ButtonClicked(sender, New EventArgs)
        Dim Filename_Results As String = ""
        Dim filename_attachment As String = ""
        Try

            filename_attachment = SQLCEDatabaseFunctions.GetAlertBLOB(AlertRecord.ID)

            If AlertRecord.AlertType = MXAlert.AlertTypeEnum.Exception Or AlertRecord.AlertType = MXAlert.AlertTypeEnum.License Then
                ' The attachment is renamed beside the fetched copy as "MXResults " plus the
                ' current day, month, year, hours, minutes and seconds, giving the recipient a
                ' readable name.
                Filename_Results = String.Format("{0}\MXResults {1:ddMMyyyy-HHmmss}.mex", Path.GetDirectoryName(filename_attachment), Now)
            Else
                Filename_Results = String.Format("{0}\MXResults {1:ddMMyyyy-HHmmss}.mcr", Path.GetDirectoryName(filename_attachment), Now)
            End If

            File.Move(filename_attachment, Filename_Results)

            If File.Exists(Filename_Results) Then
                ' Only the exact text "Exchange" selects Exchange; any other setting sends through
                ' SMTP.
                If MXSettings.Email_Type = "Exchange" Then
                    EmailSender.SendExchangeMail(Filename_Results)
                Else
                    EmailSender.SendSMTPEmail(Me, Filename_Results)
                End If
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' Whichever name the file ended up under, the Finally deletes it, so no copy remains
            ' after sending or after a failure.
            If File.Exists(filename_attachment) Then File.Delete(filename_attachment)
            If File.Exists(Filename_Results) Then
                File.Delete(Filename_Results)
            End If
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region


    Public Sub Acknowledge()
        Try
            ' The job ID is read before the alert row is deleted; the job is acknowledged only
            ' when one is set, and errors are logged and rethrown so the click handler can show
            ' them.
            Dim jobid As Long? = AlertRecord.JobID
            SQLCEDatabaseFunctions.DeleteAlert(AlertRecord.ID)
            If jobid.HasValue Then JobBuilder.AcknowledgeJob(jobid)
            ' Disposing removes the control from its parent, so no member should be used after
            ' Acknowledge returns.
            Dispose()
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        End Try
    End Sub

    Public Sub LoadFromFile()
        Try
            If OpenFileDialog_Results.ShowDialog() = DialogResult.OK Then
                ShowExceptionDetails(OpenFileDialog_Results.FileName)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        End Try
    End Sub


    Private Sub ShowExceptionDetails(Filename As String)
        Using Dialog_Exception As New DialogException
            ' Form skins are switched on only while this dialog is shown and switched off again
            ' before the dialog is disposed.
            DevExpress.Skins.SkinManager.EnableFormSkins()
            With Dialog_Exception
                .PictureEdit_Logo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                .PictureEdit_Logo.Image = My.Resources.Resources.Clock_128x128
                .PictureEdit_Logo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
                .LookAndFeel.UseDefaultLookAndFeel = False
                .LookAndFeel.SkinName = "Metropolis"
                .Text = LabelControl_Caption.Text
                ' The dialog title repeats the panel caption, so it matches the alert type chosen
                ' in the constructor.
                .ShowDialog(GetExceptionFromBinary(Filename), False, True)
            End With
            DevExpress.Skins.SkinManager.DisableFormSkins()
        End Using
    End Sub

    Private Function GetExceptionFromBinary(Filename As String) As Exception
        Try

            Dim Filename_Results As String = ""

            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Filename)
                ' Only the first entry is extracted, into the temp folder under its bare file
                ' name; an empty archive leaves Filename_Results as "" and leads to the "File does
                ' not exist!" error below.
                For Each e As Ionic.Zip.ZipEntry In zip
                    Filename_Results = System.IO.Path.GetTempPath & System.IO.Path.GetFileName(e.FileName)
                    Using output As New FileStream(Filename_Results, FileMode.Create)
                        e.Extract(output)
                    End Using
                    Exit For
                Next
            End Using

            If File.Exists(Filename_Results) Then

                ' ResultsBinder decides which types the stream may create; a refused type raises
                ' SerializationException, which the Catch below turns into the "corrupt" message.
                Dim serializer As IFormatter = New BinaryFormatter() With {.Binder = New ResultsBinder()}

                Using stream As New FileStream(Filename_Results, FileMode.Open)
                    GetExceptionFromBinary = CType(serializer.Deserialize(stream), Exception)
                End Using

                Try
                    ' A failure to remove the extracted file is only logged, so the deserialised
                    ' exception is still returned.
                    File.Delete(Filename_Results)
                Catch ex As Exception
                    m_Logger.Error(ex)
                End Try

            Else
                Throw New ApplicationException(Localisation.Translate.GetScreenText("File does not exist!"))
            End If

        Catch ex As SerializationException
            m_Logger.Error(ex)
            Throw New ApplicationException(Localisation.Translate.GetScreenText("The file seems to be corrupt!"))
        End Try

    End Function

    ''' <summary>
    ''' Lets through only what a results file holds: an exception of any type with its inner
    ''' exceptions, its Data entries and a SQL error's connection ID. Any other type is refused.
    ''' </summary>
    Private NotInheritable Class ResultsBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' Type.GetType returns Nothing for a name it cannot resolve, and such a type falls
            ' through to the refusal below.
            Dim Found As Type = Type.GetType(typeName & ", " & assemblyName)
            ' Any Exception subclass is accepted, as is Guid; ListDictionaryInternal is accepted
            ' only from the assembly that defines Exception, by name prefix.
            If Found IsNot Nothing AndAlso (GetType(Exception).IsAssignableFrom(Found) OrElse Found Is GetType(Guid) OrElse
                (Found.Assembly Is GetType(Exception).Assembly AndAlso Found.FullName.StartsWith("System.Collections.ListDictionaryInternal"))) Then Return Found
            Throw New SerializationException(typeName)
        End Function
    End Class

#Region "Update user control for language"
    ''' <summary>
    ''' The designer tooltips serve as translation keys and are overwritten with the result, so this
    ''' must run only once per control, as each constructor does.
    ''' </summary>
    Private Sub GetScreenTexts()
        SimpleButton_Acknowledge.ToolTip = Localisation.Translate.GetScreenText(SimpleButton_Acknowledge.ToolTip)
        SimpleButton_Email.ToolTip = Localisation.Translate.GetScreenText(SimpleButton_Email.ToolTip)
        SimpleButton_Save.ToolTip = Localisation.Translate.GetScreenText(SimpleButton_Save.ToolTip)
        SimpleButton_View.ToolTip = Localisation.Translate.GetScreenText(SimpleButton_View.ToolTip)

    End Sub
#End Region

    ''' <summary>
    ''' Set only by the alert constructor and left Nothing by the parameterless one, which is how
    ''' View tells the two cases apart.
    ''' </summary>
    Public Property AlertRecord As MXAlert


End Class
