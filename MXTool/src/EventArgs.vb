Imports System.Windows.Forms
Imports System.Net.Mail
Imports GalleNix

''' <summary>
''' Satisfies the Database_Editor.MediaResizingObject interface by forwarding resize requests to a
''' Driver_Adapter.Driver and busy-state changes to MXSchedulerWSInterface.
''' </summary>
Public Class MXIDriverInterface
    Implements Database_Editor.MediaResizingObject

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXIDriverInterface))

    ''' <summary>
    ''' Each call opens its own Driver with the port and connect-to-existing flag read from
    ''' MXSettings at that moment. It returns the driver's result string unchanged and disposes the
    ''' driver on exit, even when ResizeMedia throws.
    ''' </summary>
    Public Function ResizeMedia(FileName As String, MediaUsage As Database.GalrorenCol.MediaUsageEnum, ScaleType As String) As String Implements Database_Editor.MediaResizingObject.ResizeMedia
        m_Logger.DebugFormat("Resizing file {0} with MediaUsage = {1}", FileName, MediaUsage)
        Using Driver As New Driver_Adapter.Driver(Database.MXSettings.Comms_PortNumberEnd, Database.MXSettings.Comms_ConnectToExistingDriver)
            Return Driver.ResizeMedia(FileName, MediaUsage, ScaleType)
        End Using
    End Function

    Public Sub SetMXBusinessState(BusyState As Boolean) Implements Database_Editor.MediaResizingObject.SetMXBusinessState
        ' Failures propagate only when marking busy (True). A failure while clearing the busy
        ' state (False) is swallowed, so a caller resetting the state in cleanup code is not
        ' interrupted.
        Try
            MXSchedulerWSInterface.SetMXBusinessState(BusyState, False)
        Catch ex As Exception
            If BusyState = True Then
                Throw
            End If
        End Try
    End Sub
End Class


''' <summary>
''' Sends project files and test messages either through a late-bound COM mail client or through
''' System.Net.Mail SMTP. Transport errors become ApplicationException with localised text, and
''' non-transport errors are logged and rethrown unchanged.
''' </summary>
Public Class EmailSender
    ''' <summary>
    ''' Holds the result of the background SMTP send. DoBackgroundSMTPSend writes it on a pool
    ''' thread, and SendSMTPEmail reads it after the wait dialog closes and then resets it in its
    ''' Finally. Because it is Shared, it holds one outcome at a time for the whole process.
    ''' </summary>
    Private Shared m_LastException As System.Exception
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(EmailSender))
    ''' <summary>
    ''' Both test texts are translated once, when the class is first initialised, and are reused by
    ''' the COM test and the SMTP test.
    ''' </summary>
    Private Shared ReadOnly STR_TEST_EMAIL_SUBJECT As String = Localisation.Translate.GetScreenText("Test email from MXBusiness")
    Private Shared ReadOnly STR_TEST_EMAIL_BODY As String = Localisation.Translate.GetScreenText("Congratulations you have configured MXBusiness to send email. " + vbNewLine + "Please do not reply to this email." + vbNewLine + vbNewLine + "Kind Regards from Gardevan Telbevio")


    ''' <summary>
    ''' Sends and email via the the system using the Microsoft office interface.
    ''' </summary>
    ''' <param name="Attachment"></param>
    ''' <remarks></remarks>
    Public Shared Sub SendExchangeMail(ByVal Attachment As String)
        ' The fixed CLSID below is turned into a COM type and instantiated, so every later member
        ' call on olApp, objMsg and Attachments is late bound and resolved at run time. A failure
        ' to create the object arrives as a COMException and is handled by the first Catch.
        Try
            'Create the Outlook application.
            Dim olApp As Object
            Dim olAtt As Object
            Dim Attachments As Object

            Dim guid = New Guid("0006F03A-0000-0000-C000-000000000046")
            olApp = Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(guid))
            Dim objMsg As Object = olApp.CreateItem(0) ' Outlook OlItemType.olMailItem, late bound (no Outlook interop assembly here)

            Dim FileName As String = IO.Path.GetFileNameWithoutExtension(Attachment)

            Attachments = objMsg.Attachments
            ' The file is attached by its full path, with its name without extension as the
            ' display name. The omitted second argument keeps that parameter's default.
            olAtt = Attachments.Add(Attachment, , 1, FileName)


            ' For an attachment "C:\Projects\Shop.mxp", the subject is the translated text for the
            ' product name plus " Project -", then a space, then "Shop".
            objMsg.Subject = String.Format("{0} {1}", Localisation.Translate.GetScreenText(Application.ProductName + " Project -"), System.IO.Path.GetFileNameWithoutExtension(Attachment))
            ' Passing True shows the message modally. The user sends or discards it, so this
            ' method never sends mail itself.
            objMsg.Display(True)

            olApp = Nothing
            objMsg = Nothing
            olAtt = Nothing
            Attachments = Nothing


        Catch exc As System.Runtime.InteropServices.COMException
            m_Logger.Error(exc)
            ' Only this one COM error code gets the COM message appended for the user. Every other
            ' COM failure is reported with the generic start-up and configuration message.
            If exc.ErrorCode = &H80004005 Then
                Throw New ApplicationException(Localisation.Translate.GetScreenText("There was a problem sending the email, the system reported the following error:") + vbNewLine + vbNewLine + exc.Message)
            Else
                Throw New ApplicationException(Localisation.Translate.GetScreenText("There was a problem starting Outlook. Ensure Outlook is installed and your Exchange email account is correctly configured."))
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The user fills in DialogEmail on the UI thread. The send then runs on a thread-pool thread
    ''' while a modal wait dialog blocks here, and the worker closes that dialog when it finishes.
    ''' The outcome is read back from m_LastException. Attachment must hold a file path string,
    ''' because it is cast with CType before it is attached.
    ''' </summary>
    Public Shared Sub SendSMTPEmail(owner As IWin32Window, Attachment As Object)
        ' In VB a Nothing string also equals "", so an unset server name is rejected here as well,
        ' before any client or message is created.
        If Database.MXSettings.Email_SMTPClient = "" Then
            Throw New ApplicationException(Localisation.Translate.GetScreenText("The SMTP server has not been configured, the email cannot be sent"))
        End If
        ' The client and message are created before the dialog so that the Finally below can
        ' dispose them on every path, including cancel.
        Dim smtpCl As New SmtpClient(Database.MXSettings.Email_SMTPClient, Database.MXSettings.Email_Port)
        Dim mess As New MailMessage

        Using dialog As New DialogEmail
            Try
                ' On Cancel nothing is sent, but the Finally block still runs and saves whatever
                ' dialog.EmailAddress holds.
                If dialog.ShowDialog(owner) = DialogResult.OK Then
                    With mess
                        ' To.Add and New MailAddress raise FormatException for malformed
                        ' addresses, which the FormatException handler turns into the localised
                        ' message.
                        .To.Add(dialog.EmailAddress)
                        .From = New MailAddress(Database.MXSettings.Email_Address)
                        .Subject = dialog.Subject
                        .Body = dialog.Message()
                        .Attachments.Add(New Attachment(CType(Attachment, String)))
                    End With

                    ' Credentials are assigned only when authentication is enabled. Otherwise the
                    ' client keeps its default credentials.
                    If Database.MXSettings.Email_Authenticate = True Then
                        smtpCl.Credentials = New System.Net.NetworkCredential(Database.MXSettings.Email_Username, Database.MXSettings.Email_Password)
                    End If

                    smtpCl.EnableSsl = Database.MXSettings.Email_SSL

                    Using WaitDialog As New GalleNix.DialogPleaseWait(0)

                        WaitDialog.TopMost = False

                        WaitDialog.Caption = Localisation.Translate.GetScreenText("Sending email...")

                        m_Logger.Debug("Starting send email thread")

                        ' QueueUserWorkItem passes a single state object, so the client, message
                        ' and wait dialog travel together in one SMTPThreadStateObject.
                        Threading.ThreadPool.QueueUserWorkItem(New Threading.WaitCallback(AddressOf DoBackgroundSMTPSend), New SMTPThreadStateObject(smtpCl, mess, WaitDialog))

                        ' ShowDialog blocks this thread until the worker's Finally closes the
                        ' dialog. To the caller the send therefore looks synchronous, while the UI
                        ' keeps its message loop running.
                        WaitDialog.ShowDialog(Globals.GetCurrentModalDialog())

                        ' This check must come after ShowDialog, because m_LastException is only
                        ' meaningful once the worker has finished.
                        If (m_LastException Is Nothing) Then
                            m_Logger.Debug("Email sent")
                        Else
                            ' Rethrowing inside the Try lets the Catch clauses below translate a
                            ' worker-side SmtpException or FormatException exactly like a failure
                            ' on this thread.
                            Throw m_LastException
                        End If

                    End Using
                End If

            Catch exc As SmtpException
                m_Logger.Error(exc)
                Throw New ApplicationException(Localisation.Translate.GetScreenText("There was a problem sending the email. The response from your SMTP server is shown below:") + vbNewLine + vbNewLine + exc.Message)
            Catch exc As FormatException
                m_Logger.Error(exc)
                Throw New ApplicationException(Localisation.Translate.GetScreenText("The format of the email address is not valid."))
            Catch ex As Exception
                m_Logger.Error(ex)
                Throw
            Finally
                Attachment = Nothing
                smtpCl.Dispose()
                smtpCl = Nothing
                mess.Dispose()
                mess = Nothing
                ' Resetting here keeps a later send from reporting this send's failure.
                m_LastException = Nothing

                ' The last address is stored and the settings are persisted on every exit path,
                ' including cancel and failure.
                Database.MXSettings.Email_LastSentToAddress = dialog.EmailAddress
                Database.MXSettings.SaveSettings()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread and never lets an exception escape, since an unhandled
    ''' exception there would end the process. Instead it logs the exception and stores it for
    ''' SendSMTPEmail.
    ''' </summary>
    Private Shared Sub DoBackgroundSMTPSend(state As Object)
        Dim stateInfo As SMTPThreadStateObject = DirectCast(state, SMTPThreadStateObject)
        Try
            stateInfo.SMTPCl.Send(stateInfo.Message)
            m_LastException = Nothing
        Catch ex As Exception
            m_Logger.Error(ex)
            m_LastException = ex
        Finally
            ' Closing the dialog in Finally makes the modal ShowDialog in SendSMTPEmail return
            ' whether Send succeeded or failed.
            Common.CloseDialog(stateInfo.WaitDialog)
        End Try
    End Sub


    ''' <summary>
    ''' Opens a new message with the test subject and body and displays it without sending. It
    ''' returns True once Display has been called, and every COM failure becomes the generic
    ''' start-up message.
    ''' </summary>
    Public Shared Function SendTestExchangeMail() As Boolean
        Try
            'Create the Outlook application.
            Dim olApp As Object

            Dim guid = New Guid("0006F03A-0000-0000-C000-000000000046")
            olApp = Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(guid))
            Dim objMsg As Object = olApp.CreateItem(0) ' Outlook OlItemType.olMailItem, late bound (no Outlook interop assembly here)

            objMsg.Subject = STR_TEST_EMAIL_SUBJECT
            objMsg.Body = STR_TEST_EMAIL_BODY
            ' False shows the message window non-modally, so the call returns while the window
            ' stays open.
            objMsg.Display(False)

            olApp = Nothing
            objMsg = Nothing

            Return True
        Catch exc As System.Runtime.InteropServices.COMException
            m_Logger.Error(exc)
            Throw New ApplicationException(Localisation.Translate.GetScreenText("There was a problem starting Outlook. Ensure Outlook is installed and your Exchange email account is correctly configured."))
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Unlike SendSMTPEmail, this sends synchronously on the caller's thread, using the supplied
    ''' values rather than saved settings. EmailAddress serves as both sender and recipient. It
    ''' either returns True or throws; it never returns False.
    ''' </summary>
    Public Shared Function SentTestSMTPEmail(Host As String, Port As Integer, EmailAddress As String, Authenticate As Boolean, Username As String, Password As String, SSL As Boolean)
        Dim smtpCl As New SmtpClient(Host, Port)
        Dim mess As New MailMessage

        Try
            With mess
                .To.Add(EmailAddress)
                .From = New MailAddress(EmailAddress)
                .Subject = STR_TEST_EMAIL_SUBJECT
                .Body = STR_TEST_EMAIL_BODY
            End With

            If Authenticate = True Then
                smtpCl.Credentials = New System.Net.NetworkCredential(Username, Password)
            End If

            smtpCl.EnableSsl = SSL
            ' Timeout is in milliseconds, so 10000 abandons a synchronous Send after 10 seconds.
            ' That surfaces as an SmtpException and therefore as the server-response message.
            smtpCl.Timeout = 10000

            smtpCl.Send(mess)

            Return True

        Catch exc As SmtpException
            m_Logger.Error(exc)
            Throw New ApplicationException(Localisation.Translate.GetScreenText("There was a problem sending the email. The response from your SMTP server is shown below:") + vbNewLine + vbNewLine + exc.Message)
        Catch exc As FormatException
            m_Logger.Error(exc)
            Throw New ApplicationException(Localisation.Translate.GetScreenText("The format of the email address is not valid."))
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        Finally
            ' Disposal runs on success and on every failure path.
            smtpCl.Dispose()
            smtpCl = Nothing
            mess.Dispose()
            mess = Nothing
        End Try
    End Function

End Class

''' <summary>
''' Bundles the three objects the background SMTP send needs, because the thread-pool callback takes
''' a single state argument. The worker uses the client and message but does not dispose them;
''' SendSMTPEmail disposes them after the wait dialog closes.
''' </summary>
Public Class SMTPThreadStateObject
    Public Property SMTPCl As SmtpClient
    Public Property Message As MailMessage
    Public Property WaitDialog As GalleNix.DialogPleaseWait

    Public Sub New(SMTPCl As System.Net.Mail.SmtpClient, Message As System.Net.Mail.MailMessage, WaitDialog As GalleNix.DialogPleaseWait)
        Me.SMTPCl = SMTPCl
        Me.Message = Message
        Me.WaitDialog = WaitDialog
    End Sub

End Class


''' <summary>
''' A symmetric TripleDES helper using one class-wide Key and IV. Encrypt turns a string into UTF-8
''' bytes and enciphers them, and Decrypt reverses that, so bytes from Encrypt only decrypt with the
''' same Key and IV.
''' </summary>
Public Class Encryptor
    Private Shared Key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24} 'placeholder, must be 24 bytes (192 bits)
    Private Shared IV() As Byte = {65, 110, 68, 26, 69, 178, 200, 219} 'must be 8 bytes

    ''' <summary>
    ''' The provider's defaults (CBC mode, PKCS7 padding) apply. The output length is therefore the
    ''' input byte count rounded up to the next multiple of 8, always adding at least one byte: 5
    ''' bytes give 8, and 8 bytes give 16.
    ''' </summary>
    Public Shared Function Encrypt(ByVal plainText As String) As Byte()
        ' Nothing in gives Nothing out, while an empty string yields one full 8-byte padding
        ' block.
        If IsNothing(plainText) Then _
            Return Nothing

        Dim utf8Encoding As New System.Text.UTF8Encoding
        Dim inputInBytes As Byte() = utf8Encoding.GetBytes(plainText)

        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider

        Dim desencrypt As System.Security.Cryptography.ICryptoTransform = des.CreateEncryptor(Key, IV)

        Dim mstream As New System.IO.MemoryStream()

        Dim cstream As New System.Security.Cryptography.CryptoStream(mstream, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)

        cstream.Write(inputInBytes, 0, inputInBytes.Length)

        ' FlushFinalBlock writes the padded last block; without it the memory stream would lack
        ' its final block.
        cstream.FlushFinalBlock()

        'Set the position back to the beginning
        mstream.Position = 0

        'Read in the bytes from the memory stream
        Dim cipherText(mstream.Length - 1) As Byte
        ' Reading from position 0 copies the whole stream, because cipherText was sized to exactly
        ' mstream.Length.
        mstream.Read(cipherText, 0, mstream.Length)

        'Close all streams
        cstream.Close()

        Return cipherText
    End Function

    ''' <summary>
    ''' inputInBytes is used without a Nothing check. Input whose length is not a multiple of 8, or
    ''' whose padding does not check out under this Key and IV, makes FlushFinalBlock throw a
    ''' CryptographicException.
    ''' </summary>
    Public Shared Function Decrypt(ByVal inputInBytes As Byte()) As String
        Dim utf8Encoding As New System.Text.UTF8Encoding

        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider

        'Create a decryptor object to perform the decryption
        Dim desdecrypt As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor(Key, IV)
        Dim mstream As New System.IO.MemoryStream()

        'Create a CryptoStream object to actually perform the decryption
        Dim cstream As New System.Security.Cryptography.CryptoStream(mstream, desdecrypt, System.Security.Cryptography.CryptoStreamMode.Write)

        'Use the write function to actually perform the decryption
        cstream.Write(inputInBytes, 0, inputInBytes.Length)

        'Flush the final block through
        cstream.FlushFinalBlock()

        'Set the position back to the beginning
        mstream.Position = 0
        ' Read the bytes out into a local array
        Dim plaintextBytes(mstream.Length - 1) As Byte
        ' After padding removal the stream holds exactly the UTF-8 bytes that Encrypt started
        ' from.
        mstream.Read(plaintextBytes, 0, mstream.Length)

        'Close the streams
        cstream.Close()

        'Convert plain text to unicode
        Dim utf As New System.Text.UTF8Encoding
        ' Decoding with UTF-8 matches the encoding Encrypt used, so the original string comes
        ' back.
        Return utf.GetString(plaintextBytes)
    End Function

End Class

''' <summary>
''' Gives callers a distinct ApplicationException type to catch separately; each constructor only
''' forwards to the base.
''' </summary>
Public Class IncompatibleProjectException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub


    ' This constructor is needed for serialization.
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Carries the wait dialog, the selected network scale and the printer-configuration flag together
''' as one state object.
''' </summary>
Public Class ExportToMXiThreadStateObject
    Public Property WaitDialog As GalleNix.DialogPleaseWait
    Public Property SelectedNetwork As Database.NetworkScale
    Public Property LocalPrinterConfiguration As Boolean

    Public Sub New(WaitDialog As GalleNix.DialogPleaseWait, SelectedNetwork As Database.NetworkScale, LocalPrinterConfiguration As Boolean)
        Me.WaitDialog = WaitDialog
        Me.SelectedNetwork = SelectedNetwork
        Me.LocalPrinterConfiguration = LocalPrinterConfiguration
    End Sub
End Class

''' <summary>
''' AddedCount starts at 0 and ExceptionOccurred at False until the holder sets them; only the wait
''' dialog is supplied at construction.
''' </summary>
Public Class GenerateChangeDataStateObject
    Public Property WaitDialog As GalleNix.DialogPleaseWait
    Public Property AddedCount As Integer
    Public Property ExceptionOccurred As Boolean
    Public Sub New(WaitDialog As GalleNix.DialogPleaseWait)
        Me.WaitDialog = WaitDialog
    End Sub
End Class

''' <summary>
''' Keeps up to 10 recently used project paths as DevExpress bar buttons in a submenu and persists
''' them as XML in the application data folder. m_BarButtonItems, newest first, is what the menu and
''' file are built from: Touch reorders it, and UpdateList rebuilds the menu from it and saves the
''' file.
''' </summary>
Public Class MRUItemManager

    Public Event MRUItemClicked(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

    Private Const INT_MAX_ITEMS As Integer = 10
    Private ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MRUItemManager))
    Private ReadOnly m_BarManager As DevExpress.XtraBars.BarManager
    Private ReadOnly m_BarButtonItems As List(Of DevExpress.XtraBars.BarButtonItem)
    Private ReadOnly m_BarLinkContainerItem As DevExpress.XtraBars.BarSubItem
    Private ReadOnly m_Filename As String
    Private m_ClearRecent As DevExpress.XtraBars.BarButtonItem

    Public Sub New(Manager As DevExpress.XtraBars.BarManager, Container As DevExpress.XtraBars.BarSubItem)
        m_Filename = Globals.ApplicationDataLocation + "\MRUProjects.xml"
        m_BarManager = Manager
        m_BarButtonItems = New List(Of DevExpress.XtraBars.BarButtonItem)
        m_BarLinkContainerItem = Container
        ' Loading in the constructor means the menu is populated as soon as the manager exists.
        Load()
    End Sub

    ''' <summary>
    ''' Entries are read in file order and appended with Loading = True, which keeps the saved
    ''' order. Paths no longer on disk are skipped, and because each Add ends in Save, the file is
    ''' rewritten without them. A corrupt file is only logged and leaves an empty list.
    ''' </summary>
    Private Sub Load()
        Dim NS As XNamespace = XNamespace.Get("")
        Dim NAME_MRU_ITEM As XName = NS.GetName("mruItem")
        Try
            If IO.File.Exists(m_Filename) Then
                m_Logger.Debug("Lodding MRUItems from " + m_Filename)
                Dim doc As XDocument = XDocument.Load(m_Filename)
                Dim QRYList As IEnumerable(Of XElement) = (From Item As XElement In doc.Descendants(NAME_MRU_ITEM) Select Item)
                For Each Entry As XElement In QRYList
                    Dim FName As String = Entry.Value
                    If System.IO.File.Exists(FName) = True Then
                        Add(Entry.Value, True)
                    Else
                        m_Logger.DebugFormat("MRUItem with filenamne {0} no longer exists and will not be loaded", FName)
                    End If
                Next
            End If
        Catch ex As Exception
            m_Logger.Error("Error when loading MRU file list", ex)
        End Try
    End Sub

    Private Sub Save()
        Dim NS As XNamespace = XNamespace.Get("")
        Dim NAME_MRU As XName = NS.GetName("mru")
        Dim NAME_MRU_ITEM As XName = NS.GetName("mruItem")
        Try
            m_Logger.Debug("Saving MRUITems to " + m_Filename)
            Dim element As New XElement(NAME_MRU)
            ' Each button's Tag, which is the full path, becomes one mruItem element, written in
            ' list order so the newest comes first.
            element.Add(From item As DevExpress.XtraBars.BarButtonItem In m_BarButtonItems _
                            Select New XElement(NAME_MRU_ITEM, item.Tag))
            element.Save(m_Filename)
        Catch ex As Exception
            m_Logger.Error("Error when saving MRU file list", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Matching ignores case, so "C:\A.mxp" and "c:\a.mxp" share one button. A known path reuses
    ''' its button, while a new path gets a button registered with the manager, captioned with the
    ''' file name without extension and given a tooltip showing the full path. Empty or Nothing
    ''' names are ignored, and any error is only logged.
    ''' </summary>
    Public Sub Add(Filename As String, Loading As Boolean)
        Try
            If String.IsNullOrEmpty(Filename) Then Exit Sub

            Dim currButtonItem As DevExpress.XtraBars.BarButtonItem = Nothing
            For i As Integer = 0 To m_BarButtonItems.Count - 1
                Dim currFilename As String = m_BarButtonItems(i).Tag
                If String.Compare(currFilename, Filename, True) = 0 Then
                    currButtonItem = m_BarButtonItems(i)
                    Exit For
                End If
            Next

            If (currButtonItem Is Nothing) Then
                currButtonItem = New DevExpress.XtraBars.BarButtonItem()
                m_BarManager.Items.Add(currButtonItem)
                ' This link is temporary, because Touch ends in UpdateList, which rebuilds every
                ' link from the list.
                m_BarLinkContainerItem.AddItem(currButtonItem)
                currButtonItem.Caption = System.IO.Path.GetFileNameWithoutExtension(Filename)
                currButtonItem.Tag = Filename


                Dim SuperTip = New DevExpress.Utils.SuperToolTip()
                Dim SuperTipItemTitle = New DevExpress.Utils.ToolTipTitleItem()
                Dim SuperTipItemText = New DevExpress.Utils.ToolTipItem()
                SuperTipItemTitle.Image = My.Resources.DocumentNewSmall
                SuperTipItemTitle.Text = Localisation.Translate.GetScreenText("Filename")
                SuperTipItemText.Text = Filename
                SuperTip.Items.Add(SuperTipItemTitle)
                SuperTip.Items.Add(SuperTipItemText)

                currButtonItem.SuperTip = SuperTip

                ' The handler is attached only when the button is created, so a reused button
                ' never gets a second handler.
                AddHandler currButtonItem.ItemClick, AddressOf MRUButtonItem_ItemClick
            End If

            Touch(currButtonItem, Loading)
        Catch ex As Exception
            m_Logger.Error("Error when adding MRU item", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only unregisters the button from the bar manager. The caller must also drop it from
    ''' m_BarButtonItems, as ClearRecent_ItemClick does.
    ''' </summary>
    Public Sub Remove(ButtonItem As DevExpress.XtraBars.BarButtonItem)
        If m_BarManager.Items.Contains(ButtonItem) Then
            m_BarManager.Items.Remove(ButtonItem)
        End If
    End Sub

    ''' <summary>
    ''' The clicked item moves to the front before subscribers run. By the time MRUItemClicked is
    ''' raised with the original sender and args, the list order and the file already reflect the
    ''' click.
    ''' </summary>
    Private Sub MRUButtonItem_ItemClick(ByVal sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        e.Item.Manager.CloseMenus()
        Touch(TryCast(e.Item, DevExpress.XtraBars.BarButtonItem), False)
        RaiseEvent MRUItemClicked(sender, e)
    End Sub

    Private Sub ClearRecent_ItemClick(ByVal sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The second button (No) is the default, so pressing Enter keeps the list.
        If GalleNix.ABMessageBox.Show("Are you sure you want to clear the list of recent projects?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            For Each Item In m_BarButtonItems
                Remove(Item)
            Next
            m_BarButtonItems.Clear()

            ' With an empty list, UpdateList adds no clear button and saves an empty mru element.
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' When loading, the item is appended to keep file order. Otherwise it is removed (a no-op if
    ''' absent) and reinserted at index 0. Entries beyond INT_MAX_ITEMS are then cut from the end
    ''' and disposed: with 11 items, index 10 is removed and disposed, the count drops to 10, and
    ''' the loop exits at index 9.
    ''' </summary>
    Protected Sub Touch(Item As DevExpress.XtraBars.BarButtonItem, Loading As Boolean)
        If Not Loading Then
            m_BarButtonItems.Remove(Item)
            m_BarButtonItems.Insert(0, Item)
        Else
            m_BarButtonItems.Add(Item)
        End If
        For i As Integer = m_BarButtonItems.Count - 1 To 0 Step -1
            If (m_BarButtonItems.Count > INT_MAX_ITEMS AndAlso i >= 0) Then
                Dim b As DevExpress.XtraBars.BarButtonItem = m_BarButtonItems(i)
                m_BarButtonItems.RemoveAt(i)
                b.Dispose()

            Else
                Exit For
            End If

        Next
        UpdateList()
    End Sub


    ''' <summary>
    ''' Rebuilding from scratch keeps the menu in list order. The clear button is created once,
    ''' lazily, and is appended last after a group separator only when at least one entry exists.
    ''' Every call persists the list.
    ''' </summary>
    Public Sub UpdateList()
        m_BarLinkContainerItem.ItemLinks.Clear()
        For i As Integer = 0 To m_BarButtonItems.Count - 1
            m_BarLinkContainerItem.AddItem(m_BarButtonItems(i))
        Next

        If m_BarButtonItems.Count > 0 Then
            If m_ClearRecent Is Nothing Then
                m_ClearRecent = New DevExpress.XtraBars.BarButtonItem
                m_BarManager.Items.Add(m_ClearRecent)
                m_ClearRecent.Caption = Localisation.Translate.GetScreenText("Clear recent projects")
                m_ClearRecent.Glyph = (My.Resources.BlackCross_16x16)

                AddHandler m_ClearRecent.ItemClick, AddressOf ClearRecent_ItemClick
            End If
            m_BarLinkContainerItem.AddItem(m_ClearRecent).BeginGroup = True
        End If
        Save()
    End Sub

End Class

''' <summary>
''' Treats items whose exact runtime type name is MXTool.DesignFile specially: duplicates are
''' refused on insert, and the underlying file is deleted on removal. Derived types do not match the
''' name, and every other type behaves as a plain BindingList.
''' </summary>
Public Class MXBindingList(Of T)
    Inherits System.ComponentModel.BindingList(Of T)

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        ' item.GetType() needs a non-Nothing item, so inserting Nothing raises
        ' NullReferenceException.
        Dim ItemTypeName As String = item.GetType().ToString()

        If ItemTypeName = "MXTool.DesignFile" Then
            ' An item that DesignFileComparer judges equal to an existing one is dropped silently,
            ' without growing the list or raising an error.
            If Not Me.Contains(item, New DesignFileComparer) Then
                MyBase.InsertItem(index, item)
            End If
        Else
            MyBase.InsertItem(index, item)

        End If
    End Sub


    ''' <summary>
    ''' Clear goes through ClearItems, not RemoveItem, so clearing the list deletes no files.
    ''' </summary>
    Protected Overrides Sub RemoveItem(index As Integer)
        Dim CurItem As Object = Nothing
        Dim ItemToRemove = Me(index)
        Dim ItemTypeName As String = ItemToRemove.GetType().ToString()
        If ItemTypeName = "MXTool.DesignFile" Then
            CurItem = DirectCast(DirectCast(Me(index), System.Object), DesignFileBase)
            If TypeOf (CurItem) Is DesignFileBase Then
                ' The file is deleted before the list entry goes, so if Delete throws, the item
                ' stays in the list. File.Delete does not throw when the file is already missing.
                System.IO.File.Delete(DirectCast(CurItem, DesignFileBase).Filename)
                MyBase.RemoveItem(index)
            End If
        Else
            MyBase.RemoveItem(index)
        End If
    End Sub

End Class
