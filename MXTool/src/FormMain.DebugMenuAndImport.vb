' Handles main-form debug and import commands: seeding eligible database tables with up to ten
' default rows, importing changed data, saving the database to XML or SQL, running an external
' import tool, and opening the tax rate, operating mode and shelf label editors. The long commands
' queue their work on the thread pool and show a GalleNix wait dialog modally on the UI thread,
' handing the dialog to the worker as its state. The import path runs pre.bat, import.exe and
' post.bat in that order, each through Run, which reports the exit code to the user and returns
' it. Most handlers catch exceptions, log them and show them in the exception dialog.
Imports Database
Imports Database_Editor
Imports LabelDesigner
Imports KeyboardDesigner
Imports Database.Common
Imports System.Threading
Imports RemoteUserActivityInterface
Imports GalleNix
Imports GalleNix.SharedControls
Imports Localisation
Imports MXWCSInterface
Imports System.Runtime.InteropServices

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

    Private Delegate Function GetExcelFilename_CallBack() As String

    Private Delegate Sub PerformClick_CallBack(ByVal Button As DevExpress.XtraBars.BarButtonItem)

    Private Delegate Sub SetUIEnableState_CallBack(ByVal Enabled As Boolean)

    Private Delegate Function GetExportLocation_CallBack() As String

    Private Delegate Sub SetUIEnableStateForScale_CallBack(ByVal Enabled As Boolean)
    Private Delegate Sub SetWindowTitle_CallBack()
    Private Delegate Function SelectArchiveFile_CallBack() As String
    Private Delegate Function GetArchiveFilename_CallBack() As String

    Private Enum ThumbnailTypeEnum
        ChangedData
        ExistingLabel
        ExistingKeyboard
        NewLabel
        NewKeyboard
    End Enum


    ''' <summary>
    ''' Debug seeding: after confirmation, clears the data, then adds numbered rows to each table
    ''' that has an index, skipping listed and configuration tables. Rows are only added to the
    ''' in-memory tables here; nothing is saved.
    ''' </summary>
    Private Sub BarButtonItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        Try
            If GalleNix.ABMessageBox.ShowNoTranslate("This will first delete most records in all IMDb tables then create a maximum of 10 records in each one with default values. Some tables will be skipped, check the code for which ones. Do you want to proceed?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then


                ' The return value is not checked here, so seeding goes on even if an editor stays
                ' open.
                EditorManager.CloseOpenEditors()

                ' Clear data
                BarButtonItem6.PerformClick()


                Dim imagefilepath As String = Nothing

                ' Only keys of these numeric types can have their row count cut below ten by the
                ' key column's range or flags; keys of any other type always get ten rows.
                Dim typesNotRequiringFlags As New List(Of Object)(New Object() {GetType(Byte), GetType(Decimal), GetType(Double), GetType(Short), GetType(Integer), GetType(Long), GetType(SByte), GetType(Single), GetType(UShort), GetType(UInteger), GetType(ULong)})

                ' Looked up by row number, which starts at 1, so entry 0 is never used and at most
                ' ten entries are read.
                Dim visualTest As New List(Of String)(New String() {"%%+2.1", "%%+2.2", "%%+2.3", "%%+2.4", "%%+2.5", "%%+2.6.1", "%%+2.6.2", "%%+2.6.3", "%%+2.6.4", "%%+2.6.5", "%%+2.7.1"})


                ' Picking an image is optional; on cancel imagefilepath stays Nothing and no MEDIA
                ' rows are created.
                Using fd As New OpenFileDialog
                    fd.Filter = "Image files (*.jpg, *.jpeg, *.jpe, *.bmp, *.png) | *.jpg; *.jpeg; *.jpe; *.bmp; *.png"
                    fd.Title = "Select Image file for Media records"
                    If fd.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' Copies into the project's Data\Media\Images folder, replacing any
                        ' file of that name already there.
                        imagefilepath = String.Format("{0}{1}\{2}", CurrentProject.Location, "\Data\Media\Images", IO.Path.GetFileName(fd.FileName))
                        IO.File.Copy(fd.FileName, imagefilepath, True)

                    End If
                End Using


                For Each tbl As MXTable In CurrentProject.Database.Tables
                    Dim keycol As MXColumn = Nothing
                    Dim displaycol As MXColumn = Nothing
                    ' The tables named below, and any table whose Type is Configuration, receive
                    ' no new rows; Continue For moves to the next table.
                    Select Case tbl.ShortName

                        Case "LFMT"

                            'do not create LFMT rows - ensure only one label of dimension 1 x 1
                            Continue For

                        Case "DKYB", "DKYB_SK", "THEME"

                            Continue For

                        Case "DIAG"

                            Continue For


                    End Select

                    If tbl.Type.ToUpperInvariant = "CONFIGURATION" Then
                        ' Do not perform this processing on configuration table
                        Continue For
                    End If

                    ' Tables with no index get no rows. The first index column is the key; the
                    ' last column marked as display field, if any, gets a readable label.
                    If tbl.Index.Count > 0 Then

                        keycol = tbl.Columns(tbl.Index(0))
                        displaycol = (From cols As MXColumn In tbl.Columns Where cols.DisplayField Select cols).LastOrDefault


                        ' Default count, kept for non-numeric keys and for numeric keys whose
                        ' range or last flag ID is 10 or more.
                        Dim rowCount As Integer = 10

                        If typesNotRequiringFlags.Contains(keycol.DataType) Then
                            If keycol.FirstRange IsNot Nothing Then
                                ' Example: if the second value of FirstRange is 5, only 5 rows are
                                ' created; a value of 10 or more keeps 10.
                                If keycol.FirstRange(1) < System.Convert.ToDecimal(10) Then
                                    rowCount = keycol.FirstRange(1)
                                End If
                            ElseIf keycol.Flags IsNot Nothing AndAlso keycol.Flags.Last.ID < 10 Then
                                rowCount = keycol.Flags.Last.ID
                            End If

                        End If

                        For index As Integer = 1 To rowCount

                            Dim newrow As DataRow = tbl.NewRow
                            ' Keys are the row number when the column has a range or no flags;
                            ' otherwise the flag at position index supplies the ID.
                            Select Case (keycol.FirstRange IsNot Nothing)
                                Case True
                                    newrow(keycol.ColumnName) = index

                                Case Else
                                    If keycol.Flags Is Nothing Then
                                        newrow(keycol.ColumnName) = index
                                    Else
                                        ' If reading the flag throws NullReferenceException, Exit
                                        ' For ends this table's rows early; rows already added
                                        ' stay in the table.
                                        Try
                                            newrow(keycol.ColumnName) = keycol.Flags(index).ID
                                        Catch ex As NullReferenceException
                                            Exit For
                                        End Try

                                    End If
                            End Select

                            If displaycol IsNot Nothing Then

                                ' Row 3 gets the label "Record 3".
                                newrow(displaycol.ColumnName) = "Record " & index

                            End If

                            'Some special cases
                            Select Case tbl.ShortName
                                Case "BCODE"
                                    'BCODE must contain PLU_EAN with field longer than 6 characters to make EAN8 or longer supplement type
                                    newrow(tbl.GetColumnLongName("BFD")) = "02%%+.'PLU_EAN'!X'2','4'!FB!AR,'4','0'!ED!T'4'%%%%+.'TRNLN_TP'!FB!AR,'5','0'!ED!T'5'!PV%%"
                                Case "DWYAI"
                                    'DWYAI table must contain valid WBIMG_C and AIT values to enable checking of aiflags and vsflags
                                    newrow(tbl.GetColumnLongName("DWC")) = visualTest.Item(index)
                                    ' Every DWYAI row gets the same AIT value of 10, while the DWC
                                    ' value differs per row.
                                    newrow(tbl.GetColumnLongName("AIT")) = 10
                                Case "MEDIA"
                                    If String.IsNullOrEmpty(imagefilepath) Then
                                        ' Continue For here skips the Rows.Add below and goes to
                                        ' the next row number, so without an image the MEDIA table
                                        ' gets no rows at all.
                                        Continue For
                                    End If
                                    'Media table must contain a valid image file so that it can be used in Thumbnail testing
                                    newrow(tbl.GetColumnLongName("MSFNAME")) = imagefilepath
                                Case "MSG"
                                    newrow(tbl.GetColumnLongName("STRID")) = 1
                                Case "PLU"
                                    newrow(tbl.GetColumnLongName("EAN")) = "0"

                            End Select

                            tbl.Rows.Add(newrow)

                        Next

                    End If

                Next

                ' Reached only after every table is processed; an exception from any table stops
                ' the loop and goes to the handler below, leaving earlier rows in place.
                GalleNix.ABMessageBox.Show("Done", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Imports changed data on a pool thread; nothing runs unless CloseOpenEditors returns True.
    ''' </summary>
    Private Sub BarButtonItem13_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick

        Try
            If EditorManager.CloseOpenEditors Then
                Using dlg As New GalleNix.DialogPleaseWait(False)


                    dlg.Caption = Translate.GetScreenText("Please wait...")
                    dlg.Description = Translate.GetScreenText("Importing changed data")

                    ' The worker receives the wait dialog as its state so it can update it while
                    ' ShowDialog blocks the UI thread.
                    Dim worker As New WaitCallback(AddressOf GetChangeData)
                    ThreadPool.QueueUserWorkItem(worker, dlg)
                    dlg.ShowDialog(Me)
                End Using
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try

    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Try
            ' Saves the database through the auto-save routine with a Nothing argument.
            AutoSaveXMLDatabase(Nothing)
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        Try
            ' Writes the current in-memory data to the SQL database.
            CurrentProject.Database.SaveDataToSQLDatabase()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the Import and Import Download buttons; the clicked item decides the state passed
    ''' to DoImport.
    ''' </summary>
    Private Sub BarButtonItemImport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Import.ItemClick, BarButtonItem_ImportDownload.ItemClick
        Using dlg As New GalleNix.DialogPleaseWait(False)

            dlg.Caption = Translate.GetScreenText("Please wait...")
            m_Logger.Trace("Starting DoImport thread")
            Dim worker As New WaitCallback(AddressOf DoImport)
            ' Download is True only when the Download button was clicked, and False for the plain
            ' Import button.
            ThreadPool.QueueUserWorkItem(worker, New ImportStateObject(dlg, Object.ReferenceEquals(e.Item, BarButtonItem_Import) = False))
            dlg.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread while the wait dialog is shown modally on the UI thread, so
    ''' every dialog change goes through the GalleNix.Common helpers.
    ''' </summary>
    Private Sub DoImport(ByVal obj As Object)
        Dim state As ImportStateObject = CType(obj, ImportStateObject)
        GalleNix.Common.SetDialogVisibility(state.WaitDialog, True)
        Try

            ' All three control files are looked up in the import location, while import.exe comes
            ' from the application folder.
            Dim PreFile As String = System.IO.Path.Combine(Globals.ImportLocation, "pre.bat")
            Dim PostFile As String = System.IO.Path.Combine(Globals.ImportLocation, "post.bat")
            Dim dataFile As String = System.IO.Path.Combine(Globals.ImportLocation, "files.dat")
            Dim augFile As String = System.IO.Path.Combine(Globals.ImportLocation, "augment.dat")
            Dim ImportFile As String = System.IO.Path.Combine(Globals.ApplicationLocation, "import.exe")

            ' files.dat must exist for anything to run, pre and post scripts included.
            If IO.File.Exists(dataFile) Then

                ' Stays 0 when there is no pre.bat, so the import step then always proceeds.
                Dim result As Integer = 0
                If IO.File.Exists(PreFile) Then
                    GalleNix.Common.SetWaitDialogCaption(state.WaitDialog, "Exeuting pre script")
                    result = Run(PreFile, "", state.WaitDialog)
                End If


                ' A negative pre-script result, including the -1 Run returns after an exception,
                ' skips the import; a positive one only warns and the import still runs.
                If result >= 0 Then
                    ' Each line becomes one space-separated argument: "a.csv" CRLF "b.csv" CRLF
                    ' gives "a.csv b.csv" after trimming the trailing break.
                    Dim Filenames As String = IO.File.ReadAllText(dataFile).Trim.Replace(vbCrLf, " ")
                    If Filenames.Length > 0 Then
                        GalleNix.Common.SetWaitDialogCaption(state.WaitDialog, "Importing data")
                        ' The plain Import button passes "-d"; the Download button passes an empty
                        ' string.
                        Dim download As String = If(state.Download, "", "-d")

                        ' augment.dat is passed with its full path in quotes when present.
                        Dim Augments As String = If(IO.File.Exists(augFile), String.Format("-a ""{0}""", augFile), "")

                        ' Example arguments: "-s -d -a "<path>\augment.dat" -f a.csv b.csv". The
                        ' exit code is not used afterwards.
                        Run(ImportFile, String.Format("-s {0} {1} -f {2}", download, Augments, Filenames), state.WaitDialog)

                    Else
                        GalleNix.Common.SetDialogVisibility(state.WaitDialog, False)
                        GalleNix.Common.ShowMessage("files.dat must contain at least one filename", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Me)

                    End If
                End If

                ' Runs whenever files.dat exists, even if the pre script failed or files.dat was
                ' empty.
                If IO.File.Exists(PostFile) Then
                    GalleNix.Common.SetWaitDialogCaption(state.WaitDialog, "Exeuting post script")
                    Run(PostFile, "", state.WaitDialog)
                End If

            Else
                GalleNix.Common.SetDialogVisibility(state.WaitDialog, False)
                GalleNix.Common.ShowMessage("Cannot find files.dat", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Me)

            End If
        Finally
            ' Closes the wait dialog on every path, which ends the modal ShowDialog call in the
            ' click handler.
            GalleNix.Common.CloseDialog(state.WaitDialog)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a hidden process, waits for it, tells the user the outcome and returns the exit code,
    ''' or -1 after an exception; it is used for the scripts as well as import.exe, so each one
    ''' shows its own message.
    ''' </summary>
    Private Function Run(ByVal FileName As String, ByVal Arguments As String, ByVal WaitDialog As GalleNix.DialogPleaseWait) As Integer
        Try
            Using p As New System.Diagnostics.Process
                m_Logger.DebugFormat("Starting process ({0} {1})", FileName, Arguments)
                With p.StartInfo
                    .Arguments = Arguments
                    .FileName = FileName
                    .UseShellExecute = False
                    .RedirectStandardOutput = True
                    .RedirectStandardError = True
                    .WindowStyle = ProcessWindowStyle.Hidden
                    ' Scripts and import.exe all run with the import location as working
                    ' directory, so relative paths in them resolve there.
                    .WorkingDirectory = ImportLocation
                    .CreateNoWindow = True
                End With
                p.Start()
                ' Standard output is read as it arrives and discarded, so the pipe never fills.
                p.BeginOutputReadLine()
                ' Standard error is read to its end before the wait, so its pipe never fills either.
                Dim errors As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                m_Logger.DebugFormat("ExitCode ({0})", p.ExitCode)
                ' The wait dialog is hidden while the result message is shown and made visible
                ' again afterwards.
                GalleNix.Common.SetDialogVisibility(WaitDialog, False)

                ' Exit code mapping: 0 is success; -1 gives an Error saying nothing changed; other
                ' negatives give an Error saying data may have changed; positives give a Warning
                ' saying data may have changed.
                If p.ExitCode <> 0 Then
                    ' The captured standard error text is placed in the message so the user sees
                    ' the tool's own reasons.
                    Dim message As String = Translate.GetScreenText("Import has failed due to the following reasons:") & vbCrLf & vbCrLf & errors & vbCrLf
                    If p.ExitCode = -1 Then
                        message = message & Translate.GetScreenText("No data has been changed")
                    Else
                        message = message & Translate.GetScreenText("Data may have been changed!")
                    End If
                    GalleNix.Common.ShowMessage(message, Translate.GetScreenText(If(p.ExitCode > 0, "Warning", "Error")), MessageBoxButtons.OK, If(p.ExitCode < 0, MessageBoxIcon.Error, MessageBoxIcon.Warning), MessageBoxDefaultButton.Button1, Me)
                Else
                    GalleNix.Common.ShowMessage(Translate.GetScreenText("Import successful"), Translate.GetScreenText("OK"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Me)
                End If

                GalleNix.Common.SetDialogVisibility(WaitDialog, True)
                ' Returning inside the Using still disposes the process first.
                Return p.ExitCode
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
        ' Reached only after an exception, which has already been logged and shown; the caller
        ' then sees a failure.
        Return -1
    End Function

    Private Sub BarButtonItem_TaxRateEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_TaxRateEditor.ItemClick, BarButtonItem_TaxRateEditor_Other.ItemClick
        m_Logger.Info("Clicked Tax Rate Editor")

        Try
            ' All three editor commands in this file act on the first database design of the
            ' current project.
            CurrentProject.DatabaseDesigns(0).EditTaxRates()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub

    Private Sub BarButtonItem_OperatingModeEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_OperatingModeEditor.ItemClick
        m_Logger.Info("Clicked Operating Mode Editor")

        Try
            CurrentProject.DatabaseDesigns(0).EditOperatingModes()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try

    End Sub

    Private Sub BarButtonItem_ESL_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_ESL.ItemClick
        m_Logger.Info("Clicked Electronic Shelf Label Editor")

        Try
            CurrentProject.DatabaseDesigns(0).EditElectronicShelfLabels()
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Try
    End Sub


End Class
