Imports DevExpress.XtraEditors.Container
Imports DevExpress.XtraBars
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary


''' <summary>
''' Has only Shared members. The dialog helpers move onto a form's thread by invoking themselves
''' through a private delegate with a matching signature.
''' </summary>
Public Class Common

#Region "Public Constants"

    Public Const STR_APPDOMAIN_USER_ID As String = "userId"
    Public Const STR_MXI_USER_ID As String = "mxi"
    Public Const STR_ADMIN_USER_ID As String = "admin"
    Public Const STR_MANAGER_USER_ID As String = "manager"
    Public Const STR_SERVICE_ROLE_ID As String = "SERVICE"

#End Region

    ''' <summary>
    ''' Names the levels SetLoggingLevel accepts; each maps to the log4net level of the same name.
    ''' </summary>
    Public Enum Log4NetLoggingLevelEnum
        [Info]
        [Debug]
        [Trace]
        [Verbose]
        [Error]
    End Enum

    ''' <summary>
    ''' The one logger every method here writes to, named after Common.
    ''' </summary>
    Public Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(Common))

    ''' <summary>
    ''' Returns the file's MD5 as 32 lowercase hex digits. The file is opened read-only and hashed
    ''' as a stream, so it is never loaded whole. A missing file throws from the FileStream
    ''' constructor.
    ''' </summary>
    Public Shared Function CalculateMD5Checksum(FileName As String) As String



        Using FStream As New FileStream(FileName, FileMode.Open, FileAccess.Read)

            Using MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider

                Dim MD5Checksum() As Byte = MD5.ComputeHash(CType(FStream, IO.Stream))

                Return ByteArrayToString(MD5Checksum)

            End Using

        End Using

    End Function


    ''' <summary>
    ''' Gives two padded hex digits per byte (byte 10 gives "0A", byte 171 gives "AB"), then lowers
    ''' the whole string, so 171 ends as "ab". The builder is sized to exactly twice the byte count.
    ''' </summary>
    Private Shared Function ByteArrayToString(arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLowerInvariant()
    End Function


    ''' <summary>
    ''' Bytes is late bound, so any numeric value compares and divides, and the first threshold it
    ''' reaches picks the unit. Example: 1572864 is below 1073741824 but at least 1048576, so it
    ''' gives 1572864/1024/1024 = 1.5, formatted as "1.50 MB"; 512 gives "512 Bytes".
    ''' </summary>
    Public Shared Function GetFormattedBytesSize(Bytes As Object) As String

        Try
            If Bytes >= 1073741824 Then
                Return Format(Bytes / 1024 / 1024 / 1024, "#0.00") & " GB"
            ElseIf Bytes >= 1048576 Then
                Return Format(Bytes / 1024 / 1024, "#0.00") & " MB"
            ElseIf Bytes >= 1024 Then
                Return Format(Bytes / 1024, "#0.00") & " KB"
            ElseIf Bytes < 1024 Then
                ' Fix drops any fraction, so 100.7 shows as "100 Bytes".
                Return Fix(Bytes) & " Bytes"
            End If
            ' Reached only when no comparison holds, as with Double.NaN. This and the Catch both
            ' return 0, which the String result turns into "0".
            Return 0
        Catch ex As Exception
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' Sums the lengths of the files directly in DirPath and, when asked, adds each subfolder's
    ''' total by recursion.
    ''' </summary>
    Public Shared Function GetFolderSize(DirPath As String, Optional IncludeSubFolders As Boolean = True) As Long

        Dim Size As Long

        Try

            Dim DirI As New DirectoryInfo(DirPath)

            For Each FI As FileInfo In DirI.GetFiles()

                Size += FI.Length

            Next

            If IncludeSubFolders Then

                For Each D As DirectoryInfo In DirI.GetDirectories

                    ' The recursive call omits IncludeSubFolders, so every level below includes
                    ' its own subfolders. Each call has its own Try, so an error inside one
                    ' subfolder ends only that subfolder's walk and the parent goes on with the
                    ' rest.
                    Size += GetFolderSize(D.FullName)

                Next

            End If

        Catch ex As Exception

            ' An error here shows a message box and stops this folder's walk; the size gathered
            ' before the error is still returned.
            MsgBox(ex.Message)

        End Try

        Return Size

    End Function


    ''' <summary>
    ''' Writes SomeObject with BinaryFormatter to a temporary file, stores that file in a new zip
    ''' archive at Filename, removes the temporary file and returns Filename. SomeObject must be
    ''' serializable, or Serialize throws and the Catch path runs.
    ''' </summary>
    Public Shared Function SaveObjectToBinaryFile(Filename As String, ByRef SomeObject As Object) As String

        Dim TempFilename As String = Nothing

        Try

            Dim Formatter As IFormatter = New BinaryFormatter

            ' GetTempFileName creates this file empty; FileMode.Create then overwrites it.
            TempFilename = GetTempFileName()

            Using FS As New FileStream(TempFilename, FileMode.Create)

                Formatter.Serialize(FS, SomeObject)

                FS.Close()

            End Using


            ' An existing archive is removed first, so the new archive holds only this object.
            If File.Exists(Filename) Then File.Delete(Filename)

            Using ZipFile As New Ionic.Zip.ZipFile

                ' The empty directory path puts the entry at the archive's root, under the
                ' temporary file's random name.
                ZipFile.AddFile(TempFilename, "")

                ZipFile.Save(Filename)

            End Using

            File.Delete(TempFilename)

            Return Filename

        Catch ex As Exception
            ' Logs the inner exception separately, removes the temporary file if it was created,
            ' then rethrows the original exception with its stack intact.
            m_Logger.Error(ex)
            If ex.InnerException IsNot Nothing Then
                m_Logger.Error(ex.InnerException)
            End If
            If TempFilename IsNot Nothing AndAlso File.Exists(TempFilename) Then File.Delete(TempFilename)


            Throw

        End Try

    End Function


    ''' <summary>
    ''' Serializes the object to memory with BinaryFormatter and returns the bytes;
    ''' DeserializeObject reverses this, and Compress can shrink the result.
    ''' </summary>
    Public Shared Function SerializeObject(Something As Object) As Byte()


        Using mStream As New MemoryStream()

            Dim Data As Byte()

            Dim formatter As BinaryFormatter = New BinaryFormatter

            formatter.Serialize(mStream, Something)

            Data = mStream.ToArray()

            mStream.Flush()

            Return Data

        End Using

    End Function

    ''' <summary>
    ''' Compress a Byte array
    ''' </summary>
    ''' <param name="inputData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Compress(inputData As Byte()) As Byte()

        ' Nothing in gives Nothing out rather than an exception.
        If (inputData Is Nothing) Then

            Return Nothing

        End If

        Using compressStream As New MemoryStream()

            ' The BufferedStream passes writes to the DeflateStream in 8192-byte blocks. Leaving
            ' the Using flushes it and closes the DeflateStream, which writes the final compressed
            ' block and also closes compressStream.
            Using bufStream As New BufferedStream(New Compression.DeflateStream(compressStream, Compression.CompressionLevel.Fastest), 8192)

                bufStream.Write(inputData, 0, inputData.Length)

            End Using

            ' ToArray is read only after the inner Using, because the compressed data is complete
            ' only once the DeflateStream is closed; MemoryStream.ToArray still works on a closed
            ' stream.
            Return compressStream.ToArray()

        End Using

    End Function


    ''' <summary>
    ''' Deserializes a serialization of an object into an object of Type
    ''' </summary>
    ''' <param name="Value">byte[] Value as the serialization of the Type</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DeserializeObject(Value() As Byte) As Object

        ' Nothing gives Nothing. Otherwise the bytes must hold an object written by
        ' BinaryFormatter, as SerializeObject produces, or Deserialize throws.
        If Value IsNot Nothing Then

            Using mStream As New MemoryStream(Value)

                mStream.Position = 0

                Dim formatter As BinaryFormatter = New BinaryFormatter

                Return formatter.Deserialize(mStream)

            End Using

        Else

            Return Nothing

        End If

    End Function


    ''' <summary>
    ''' Decompress a Byte array
    ''' </summary>
    ''' <param name="inputData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Decompress(inputData As Byte()) As Byte()

        ' Nothing gives Nothing, as in Compress. The input must be raw deflate data such as
        ' Compress returns, with no zip or gzip header.
        If inputData Is Nothing Then

            Return Nothing

        End If

        Using compressStream As New MemoryStream(inputData)

            Using decompressedStream As New MemoryStream()

                Using bufstream As New BufferedStream(New Compression.DeflateStream(compressStream, Compression.CompressionMode.Decompress), 8192)

                    ' CopyTo reads until the DeflateStream ends, so the whole uncompressed result
                    ' is in decompressedStream before ToArray.
                    bufstream.CopyTo(decompressedStream)

                End Using

                Return decompressedStream.ToArray()

            End Using

        End Using

    End Function
    ''' <summary>
    ''' Logs each public property's name and value at Trace level. Indexed properties are skipped,
    ''' because GetValue with no index arguments throws for them. Obj must not be Nothing, since
    ''' GetType is called on it.
    ''' </summary>
    Public Shared Sub LogObjectProperties(Obj As Object)
        Dim Props() As Reflection.PropertyInfo
        Dim MyType As Type

        MyType = Obj.GetType()

        Props = MyType.GetProperties()

        For Each PI As Reflection.PropertyInfo In Props

            If PI.GetIndexParameters().Length = 0 Then
                m_Logger.TraceFormat("Name: {0} Value: {1}", PI.Name, PI.GetValue(Obj, Nothing))
            End If

        Next

    End Sub


    Private Delegate Sub CloseDialog_CallBack(DialogWindow As Form)
    ''' <summary>
    ''' Can be called from any thread. It waits for the dialog's handle, then either invokes itself
    ''' on the dialog's thread or, if already there, ends the dialog. Errors are logged, not thrown.
    ''' </summary>
    Public Shared Sub CloseDialog(DialogWindow As Form)
        If DialogWindow IsNot Nothing Then
            Try
                If Not (DialogWindow.IsDisposed) Then
                    ' Under Mono the handle exists a moment before InvokeRequired is true on other threads: closing then,
                    ' off the dialog's thread, leaves its ShowDialog loop running for good. A UI thread has a WinForms context.
                    While Not DialogWindow.IsHandleCreated OrElse Not (DialogWindow.InvokeRequired OrElse TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext)
                        ' Waits in 1 ms steps, so a dialog whose handle is never created keeps the
                        ' caller here.
                        Threading.Thread.Sleep(1)
                    End While
                    If (DialogWindow.InvokeRequired) Then
                        Dim cb As New CloseDialog_CallBack(AddressOf CloseDialog)

                        ' Invoke blocks until the dialog's thread has run the second pass of this
                        ' method.
                        DialogWindow.Invoke(cb, DialogWindow)
                    Else
                        ' Mono's Close passes over a form while another modal form is the active window, as the dialog's owner
                        ' still is until a window manager activates the dialog: a modal dialog is ended by its DialogResult.
                        If DialogWindow.Modal Then DialogWindow.DialogResult = DialogResult.Cancel Else DialogWindow.Close()
                        ' A modal dialog is disposed by its owner once ShowDialog returns (Mono's modal loop
                        ' reads the handle again after a close that comes before the loop has started).
                        If Not DialogWindow.Modal Then DialogWindow.Dispose()
                        DialogWindow = Nothing
                    End If
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
                Try
                    If DialogWindow IsNot Nothing Then
                        DialogWindow = Nothing
                    End If
                Catch ex2 As Exception
                    m_Logger.Error(ex2)
                End Try

            End Try
        End If
    End Sub

    Private Delegate Sub SetDialogVisibility_CallBack(DialogWindow As Form, Visible As Boolean)
    ''' <summary>
    ''' Shows or hides the dialog from any thread, with the same wait-then-invoke pattern as
    ''' CloseDialog.
    ''' </summary>
    Public Shared Sub SetDialogVisibility(DialogWindow As Form, Visible As Boolean)
        If (DialogWindow IsNot Nothing AndAlso Not DialogWindow.IsDisposed) Then
            While (Not (DialogWindow.IsHandleCreated))
                Threading.Thread.Sleep(1)
            End While
            If (DialogWindow.InvokeRequired) Then
                Dim cb As New SetDialogVisibility_CallBack(AddressOf SetDialogVisibility)

                DialogWindow.Invoke(cb, DialogWindow, Visible)
            Else
                ' X shows a transparent window only under a compositor, where it still takes the clicks: a modeless
                ' window is hidden. A modal one stays shown (hiding it would end its ShowDialog), below the windows
                ' shown while it is hidden (it is topmost, and would cover the message that ends its work).
                If Not DialogWindow.Modal Then DialogWindow.Visible = Visible Else If Not Visible Then DialogWindow.TopMost = False
                ' Showing again makes the window fully opaque, but a modal dialog does not get
                ' TopMost back once hiding has cleared it.
                If (Visible) Then
                    DialogWindow.Opacity = 255
                Else
                    DialogWindow.Opacity = 0
                End If
            End If
        End If
    End Sub

    Private Delegate Sub SetWaitDialogCaption_CallBack(DialogWindow As DialogPleaseWait, Caption As String)

    ''' <summary>
    ''' Sets the please-wait dialog's caption from any thread. It waits for the handle and marshals
    ''' to the dialog's thread when needed; a Nothing or disposed dialog is ignored.
    ''' </summary>
    Public Shared Sub SetWaitDialogCaption(DialogWindow As DialogPleaseWait, Caption As String)
        If (DialogWindow IsNot Nothing AndAlso Not DialogWindow.IsDisposed) Then
            While (Not (DialogWindow.IsHandleCreated))
                Threading.Thread.Sleep(1)
            End While
            If (DialogWindow.InvokeRequired) Then
                Dim cb As New SetWaitDialogCaption_CallBack(AddressOf SetWaitDialogCaption)

                DialogWindow.Invoke(cb, DialogWindow, Caption)
            Else
                DialogWindow.Caption = Caption

            End If
        End If
    End Sub

    Private Delegate Sub ShowException_CallBack(Ex As Exception, Dialog As DialogException, Parent As Form)
    ''' <summary>
    ''' Shows the exception dialog modally over Parent on Parent's thread. Parent must not be
    ''' Nothing, because InvokeRequired is read from it first. A call from a worker thread blocks
    ''' until the dialog closes.
    ''' </summary>
    Public Shared Sub ShowException(Ex As Exception, Dialog As DialogException, Parent As Form)
        If Parent.InvokeRequired Then
            Dim cb As New ShowException_CallBack(AddressOf ShowException)
            Parent.Invoke(cb, Ex, Dialog, Parent)
        Else
            Dialog.ShowDialog(Parent, Ex, False)
        End If
    End Sub

    Private Delegate Function ShowMessage_CallBack(Message As String, MessageCaption As String, MessageButtons As MessageBoxButtons, MessageIcon As MessageBoxIcon, DefaultButton As MessageBoxDefaultButton, Parent As Form) As DialogResult

    ''' <summary>
    ''' Shows an untranslated message box owned by Parent on Parent's thread and returns the button
    ''' pressed. With Parent Nothing, it is shown on the calling thread with no owner.
    ''' </summary>
    Public Shared Function ShowMessage(Message As String, MessageCaption As String, MessageButtons As MessageBoxButtons, MessageIcon As MessageBoxIcon, DefaultButton As MessageBoxDefaultButton, Parent As Form) As DialogResult

        If Parent IsNot Nothing AndAlso Parent.InvokeRequired Then
            Dim cb As New ShowMessage_CallBack(AddressOf ShowMessage)

            ' Invoke returns the DialogResult as Object; the function's return type converts it
            ' back.
            Return Parent.Invoke(cb, Message, MessageCaption, MessageButtons, MessageIcon, DefaultButton, Parent)
        Else

            Return Global.GalleNix.ABMessageBox.ShowNoTranslate(Parent, Message, MessageCaption, MessageButtons, MessageIcon, DefaultButton)

        End If

    End Function


    Private Delegate Function ShowDialog_CallBack(DialogToShow As IWin32Window, Owner As IWin32Window) As DialogResult
    ''' <summary>
    ''' Shows DialogToShow modally over Parent on Parent's thread. If a form has been disposed by
    ''' then, the ObjectDisposedException is swallowed and the function ends without a Return, so
    ''' the result is DialogResult.None.
    ''' </summary>
    Public Shared Function ShowDialog(DialogToShow As Form, Parent As Form) As DialogResult

        Try
            If Parent IsNot Nothing AndAlso Parent.InvokeRequired Then
                Dim cb As New ShowDialog_CallBack(AddressOf ShowDialog)

                Return Parent.Invoke(cb, DialogToShow, Parent)
            Else
                Return DialogToShow.ShowDialog(Parent)
            End If
        Catch ex As ObjectDisposedException

            'do nothing

        End Try


    End Function

    ''' <summary>
    ''' Translates a grid's texts in place through Translate.GetScreenText: every column caption,
    ''' the item descriptions of its image combo box editors, and the embedded navigator's text
    ''' format.
    ''' </summary>
    Public Shared Sub TranslateGrid(GV As DevExpress.XtraGrid.Views.Grid.GridView)


        Dim Gcontrol As DevExpress.XtraGrid.GridControl = GV.GridControl

        For Each GC As DevExpress.XtraGrid.Columns.GridColumn In GV.Columns

            GC.Caption = Localisation.Translate.GetScreenText(GC.Caption)

        Next


        For Each Repo As DevExpress.XtraEditors.Repository.RepositoryItem In Gcontrol.RepositoryItems

            ' The type test is exact, so editors of a class derived from
            ' RepositoryItemImageComboBox keep their descriptions untranslated.
            If Repo.GetType Is GetType(DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox) Then

                Dim RepoImage As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox = Repo

                For Each Itm As DevExpress.XtraEditors.Controls.ImageComboBoxItem In RepoImage.Items

                    Itm.Description = Localisation.Translate.GetScreenText(Itm.Description)

                Next

            End If

        Next

        If Gcontrol.UseEmbeddedNavigator Then

            ' The format string is translated as a whole, so its placeholders stay usable only if
            ' the translated text keeps them.
            Gcontrol.EmbeddedNavigator.TextStringFormat = Localisation.Translate.GetScreenText(Gcontrol.EmbeddedNavigator.TextStringFormat)

        End If

    End Sub

    ''' <summary>
    ''' Translates the caption and hint of every item the bar manager holds.
    ''' </summary>
    Public Shared Sub TranslateBarManager(BM As BarManager)
        For Each BI As BarItem In BM.Items
            BI.Caption = Localisation.Translate.GetScreenText(BI.Caption)
            BI.Hint = Localisation.Translate.GetScreenText(BI.Hint)
        Next
    End Sub

    ''' <summary>
    ''' Maps the enum to a log4net level and applies it to the root logger only when it differs from
    ''' the current one; any value outside the enum falls to Verbose. Failures are logged, not
    ''' thrown.
    ''' </summary>
    Public Shared Sub SetLoggingLevel(LoggingLevel As Log4NetLoggingLevelEnum)
        Try
            Dim OldLevel As log4net.Core.Level

            OldLevel = CType(log4net.LogManager.GetRepository(), log4net.Repository.Hierarchy.Hierarchy).Root.Level

            Dim NewLevel As log4net.Core.Level

            NewLevel = log4net.Core.Level.Verbose

            Select Case LoggingLevel

                Case Log4NetLoggingLevelEnum.Debug
                    NewLevel = log4net.Core.Level.Debug
                Case Log4NetLoggingLevelEnum.Info
                    NewLevel = log4net.Core.Level.Info
                Case Log4NetLoggingLevelEnum.Trace
                    NewLevel = log4net.Core.Level.Trace
                Case Log4NetLoggingLevelEnum.Verbose
                    NewLevel = log4net.Core.Level.Verbose
                Case Log4NetLoggingLevelEnum.Error
                    NewLevel = log4net.Core.Level.Error
                Case Else
                    NewLevel = log4net.Core.Level.Verbose
            End Select

            If OldLevel <> NewLevel Then
                CType(log4net.LogManager.GetRepository(), log4net.Repository.Hierarchy.Hierarchy).Root.Level = NewLevel

                ' Raising ConfigurationChanged lets the repository's listeners see the new root
                ' level.
                CType(log4net.LogManager.GetRepository(), log4net.Repository.Hierarchy.Hierarchy).RaiseConfigurationChanged(EventArgs.Empty)


                ' This confirmation is written at Info, so it is dropped when the new level is
                ' Error.
                m_Logger.Info("Logging level set to " & CType(log4net.LogManager.GetRepository(), log4net.Repository.Hierarchy.Hierarchy).Root.Level.DisplayName)

            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Gives BUILTIN\Users Modify rights on the folder, inherited by its files and immediate
    ''' subfolders; NoPropagateInherit stops the rule at that first level. Returns True on success
    ''' or off Windows, and False only when access is denied. Other exceptions reach the caller.
    ''' </summary>
    Public Shared Function GrantAccess(FullPath As String) As Boolean
        ' Windows ACLs: Mono has none to set (it throws PlatformNotSupportedException).
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return True
        Try

            Dim DInfo As DirectoryInfo = New DirectoryInfo(FullPath)

            Dim DSecurity As System.Security.AccessControl.DirectorySecurity = DInfo.GetAccessControl()

            DSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing), _
                                                                                        System.Security.AccessControl.FileSystemRights.Modify, _
                                                                                        System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, _
                                                                                        System.Security.AccessControl.PropagationFlags.NoPropagateInherit, _
                                                                                        System.Security.AccessControl.AccessControlType.Allow))

            DInfo.SetAccessControl(DSecurity)

            'folder security permisions have been set.


        Catch ex As UnauthorizedAccessException
            m_Logger.Warn(ex)
            Return False
        End Try


        Return True

    End Function

    ''' <summary>
    ''' Turns inheritance on for the file's access rules, so the file takes the rules its folder
    ''' passes down, such as the one GrantAccess adds. The second argument is ignored when
    ''' protection is off. Errors are logged, not thrown.
    ''' </summary>
    Public Shared Sub SetFileAccessPermisions(Filename As String)

        Try
            m_Logger.Debug("Setting permissions for " & Filename)

            Dim FileSecurity As System.Security.AccessControl.FileSecurity
            FileSecurity = File.GetAccessControl(Filename)


            FileSecurity.SetAccessRuleProtection(False, False)
            File.SetAccessControl(Filename, FileSecurity)

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens or creates a machine-wide mutex named after the assembly's Guid attribute and waits up
    ''' to WaitTimeOut milliseconds to own it. The returned mutex is owned by the calling thread,
    ''' which must later release it with ReleaseMutex. The assembly must carry a GuidAttribute, or
    ''' GetValue(0) throws.
    ''' </summary>
    Public Shared Function GetGlobalMutex(WaitTimeOut As Integer) As Threading.Mutex

        Dim guidAttr As Runtime.InteropServices.GuidAttribute = CType(Reflection.Assembly.GetExecutingAssembly().GetCustomAttributes(GetType(Runtime.InteropServices.GuidAttribute), False).GetValue(0), System.Runtime.InteropServices.GuidAttribute)
        Dim guidString As String = guidAttr.Value

        ' The doubled braces are literal, giving Global\{guid}. On Windows, the Global\ prefix
        ' makes the name visible across all sessions.
        Dim mutexName As String = String.Format("Global\{{{0}}}", guidString)

        Dim mux As New Threading.Mutex(False, mutexName)

        ' Allowing Everyone (WorldSid) full control lets processes of other users open the same
        ' mutex.
        Dim mra As New System.Security.AccessControl.MutexAccessRule(New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.WorldSid, Nothing), System.Security.AccessControl.MutexRights.FullControl, System.Security.AccessControl.AccessControlType.Allow)

        Dim mSec As New System.Security.AccessControl.MutexSecurity
        Dim IsLocked As Boolean = False

        mSec.AddAccessRule(mra)
        ' Mutex access rules exist on Windows only (Mono throws PlatformNotSupportedException).
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then mux.SetAccessControl(mSec)

        Try

            m_Logger.Debug("Attempting to get Mutex")

            ' On timeout the handle is closed and TimeoutException is thrown, so the caller never
            ' gets back a mutex it does not own.
            IsLocked = mux.WaitOne(WaitTimeOut, False)
            If Not IsLocked Then
                mux.Close()
                Throw New TimeoutException
            End If

            m_Logger.Debug("Got Mutex")

        Catch ex As AbandonedMutexException

            ' A wait that meets an abandoned mutex still acquires it, so the method goes on to
            ' return it as owned.
            m_Logger.Error(ex.Message)
            m_Logger.Debug("The Mutex was abandoned which means we have now grabbed it")

            IsLocked = True

        End Try

        Return mux

    End Function


    Public Shared Sub LogStack()
        m_Logger.Trace(Environment.StackTrace)
    End Sub


    ''' <summary>
    ''' Returns the start index of each non-overlapping match, left to right: "aaaa" searched for
    ''' "aa" gives 0 and 2, not 1. Either string being Nothing or empty gives an empty list. IndexOf
    ''' with a String argument compares by the current culture.
    ''' </summary>
    Public Shared Function GetAllOccurrancesOfStringInString(InputText As String, SearchText As String) As List(Of Integer)
        Dim pos As Integer = 0
        Dim Results As New List(Of Integer)
        If Not String.IsNullOrEmpty(InputText) And Not String.IsNullOrEmpty(SearchText) Then
            While (True)
                pos = InputText.IndexOf(SearchText, pos)
                If pos = -1 Then Exit While
                Results.Add(pos)
                ' Skipping past the whole match keeps matches from overlapping and makes every
                ' pass move forward.
                pos += SearchText.Length
            End While
        End If
        Return Results
    End Function


    ''' <summary>
    ''' Builds a random name in the temp folder, tries again if that file already exists, and
    ''' creates it empty so the name is taken before it is returned.
    ''' </summary>
    Public Shared Function GetTempFileName() As String
        Dim TempFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        If File.Exists(TempFile) Then
            Return GetTempFileName()
        End If
        File.Create(TempFile).Close()
        Return TempFile
    End Function


    ''' <summary>
    ''' Deletes every file directly inside the Blobs folder of the application data folder;
    ''' subfolders and the folder itself stay, and a missing folder does nothing. A file that cannot
    ''' be deleted throws and stops the loop.
    ''' </summary>
    Public Shared Sub DeleteAllBlobs()
        Dim DataPath As String = String.Format("{0}\Blobs", IniFile.GetAppDataFolder)
        If Directory.Exists(DataPath) Then
            For Each s As String In Directory.GetFiles(DataPath)
                File.Delete(s)
            Next
        End If
    End Sub
End Class
