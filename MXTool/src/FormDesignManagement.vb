' Shows the keyboard or label designs of a project as thumbnails in a flow panel, and lets the
' user select, open, copy, edit, merge, mark for deletion and restore them. The constructor picks
' the design type, then fills the panel through GetKeyboards or GetLabels, which both feed
' GetDesigns. It also points a FileSystemWatcher at the matching designs folder and subscribes to
' the project's design lists so the panel is rebuilt when files or lists change. Selection is
' stored only in each thumbnail's border style: GetSelectedDesigns reads it back, and SetUIState
' enables the menu items to match. Deleting only changes the state of design objects, after the
' user confirms in a panel.
Imports GalleNix
Imports DevExpress.XtraEditors
Imports System.IO
Imports Database
Imports Localisation

Public Class FormDesignManagement

    'Lock to stop event handlers being re-entered
    Private locked As Boolean

    ''' <summary>
    ''' One logger is shared by all instances of the form and records trace, debug and error output.
    ''' </summary>
    Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(FormDesignManagement))
    ''' <summary>
    ''' Set once by the second constructor; every reload, lookup and dialog call branches on it to
    ''' choose keyboard or label collections.
    ''' </summary>
    Private ReadOnly m_DesignType As ICapabilityFile.CapabilityType
    Private ReadOnly m_project As Project
    ''' <summary>
    ''' Debounces file system events: the first event starts it, and its Tick handler does one
    ''' refresh for the whole burst.
    ''' </summary>
    Private WithEvents m_FileSystemWatcherTimer As New Timer
    ''' <summary>
    ''' The thumbnail that Copy and Edit act on, and the default source for Merge. It is set by
    ''' clicking a thumbnail and reset to Nothing by every rebuild and by Select All or None.
    ''' </summary>
    Private m_SelectedThumb As Thumbnail

    Public Sub New()

        InitializeComponent()

        ' Kept disabled until a file system event arrives, so no refresh fires on its own.
        m_FileSystemWatcherTimer.Enabled = False

    End Sub

    Public Sub New(ByVal DesignType As ICapabilityFile.CapabilityType, ByVal project As Project)

        m_project = project

        ' This call is required by the designer.
        InitializeComponent()

        m_FileSystemWatcherTimer.Enabled = False

        m_DesignType = DesignType
        ' Each design type has its own collection and folder. For labels the Merge item is hidden
        ' because the merge handler calls the project's keyboard merge.
        Select Case DesignType
            Case ICapabilityFile.CapabilityType.Keyboard
                GetKeyboards()
                FileSystemWatcher_Designs.Path = m_project.KeyboardDesignsLocation
            Case ICapabilityFile.CapabilityType.Label
                GetLabels()
                FileSystemWatcher_Designs.Path = m_project.LabelDesignsLocation
                Me.BarButtonItem_Merge.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        End Select

        ' Both lists are subscribed whatever the type; Design_ListChanged reloads only the type
        ' this form shows. FormClosing removes these handlers.
        AddHandler m_project.LabelDesigns.ListChanged, AddressOf Design_ListChanged
        AddHandler m_project.KeyboardDesigns.ListChanged, AddressOf Design_ListChanged

        ' Watching starts only after the first load and after Path has been set.
        FileSystemWatcher_Designs.EnableRaisingEvents = True

        ' Must run after m_DesignType is set, because the window title includes the type name.
        GetScreenTexts()

    End Sub

    ''' <summary>
    ''' The project's lists can outlive this form, so their handlers are removed here; otherwise
    ''' list changes would keep rebuilding a closed form. The timer and watcher are stopped first so
    ''' no refresh starts during closing.
    ''' </summary>
    Private Sub FormDesignManagement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        m_FileSystemWatcherTimer.Enabled = False
        FileSystemWatcher_Designs.EnableRaisingEvents = False
        ' Setting a WithEvents field to Nothing also detaches the handlers attached by its Handles
        ' clauses.
        FileSystemWatcher_Designs = Nothing

        RemoveHandler m_project.LabelDesigns.ListChanged, AddressOf Design_ListChanged
        RemoveHandler m_project.KeyboardDesigns.ListChanged, AddressOf Design_ListChanged
    End Sub

    ''' <summary>
    ''' RefreshDesigns disables the timer again, so each burst of file events gives a single
    ''' refresh.
    ''' </summary>
    Private Sub TimerEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FileSystemWatcherTimer.Tick
        RefreshDesigns()
    End Sub

    ''' <summary>
    ''' One handler serves all four watcher events. It only schedules a refresh, so disk reads
    ''' happen later, outside the event.
    ''' </summary>
    Private Sub FileSystemWatcher_Designs_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher_Designs.Created, FileSystemWatcher_Designs.Changed, FileSystemWatcher_Designs.Deleted, FileSystemWatcher_Designs.Renamed
        m_Logger.TraceFormat("FileSystemWatcher changeType={0} file={1}", e.ChangeType, e.Name)

        ' The Finally block re-enables the watcher even on the early Return. Example: saving a
        ' file may raise Created and then several Changed events within milliseconds. The first
        ' one starts the 200 ms timer and the rest return at once. The timer is not restarted, so
        ' the refresh comes about 200 ms after the first event, not the last.
        Try
            'Suppress raising events for the impending file operations
            FileSystemWatcher_Designs.EnableRaisingEvents = False

            'Refresh designs after delay
            If m_FileSystemWatcherTimer.Enabled Then Return
            m_FileSystemWatcherTimer.Interval = 200
            m_FileSystemWatcherTimer.Enabled = True
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            'Re-enable raising of file system events
            FileSystemWatcher_Designs.EnableRaisingEvents = True
        End Try


    End Sub

    Private Sub SimpleButton_Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton_Done.Click
        Me.Close()
    End Sub


#Region "Design Flow Panel Handlers"

    ''' <summary>
    ''' A right-click on the empty panel shows the actions menu at the cursor; thumbnail clicks are
    ''' handled in PreviewThumb_MouseClick.
    ''' </summary>
    Private Sub MXFlowLayoutPanel_Thumbs_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MXFlowLayoutPanel_Thumbs.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            PopupMenu_Actions.ShowPopup(System.Windows.Forms.Cursor.Position)
        End If

    End Sub

    ''' <summary>
    ''' Copy works on m_SelectedThumb alone, not on the whole selection, and refuses designs marked
    ''' as deleted.
    ''' </summary>
    Private Sub BarButtonItem_Copy_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Copy.ItemClick

        If IsNothing(m_SelectedThumb) Then Exit Sub
        If m_SelectedThumb.State = Thumbnail.DesignStateEnum.Deleted Then
            ABMessageBox.Show("This design cannot be copied as it has been marked for deletion.", "Deleted Design", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim fullFile As String = ""

        Try
            fullFile = m_SelectedThumb.Filename

            Using dlg As New DialogNewDesign
                ' The dialog is filled in from the source thumbnail; Tag holds the design name.
                ' The printer capability is looked up among label designs by filename, so for
                ' keyboards the null-conditional gives Nothing.
                Dim dialogResult = dlg.ShowDialog(m_project, Me, m_DesignType, DialogNewDesign.ActionEnum.Copying, m_SelectedThumb.ID, $"{Translate.GetScreenText("Copy of")} {m_SelectedThumb.Tag}", m_SelectedThumb.StationeryName, m_project.LabelDesigns.FirstOrDefault(Function(d) d.Filename = fullFile)?.PrinterCapabilityFile, Nothing, Nothing)

                If dialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' After the project makes the copy, the panel is rebuilt so the new design
                    ' shows and the selection is cleared.
                    m_project.CopyDesign(fullFile, dlg.DesignFileName, dlg.DesignName, dlg.ID, m_DesignType, dlg.StationeryItem)

                    Select Case m_DesignType
                        Case ICapabilityFile.CapabilityType.Keyboard
                            GetKeyboards()
                        Case ICapabilityFile.CapabilityType.Label
                            GetLabels()
                    End Select

                End If
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Nothing is deleted here; showing the panel starts confirmation, and its VisibleChanged
    ''' handler lists the selected designs.
    ''' </summary>
    Private Sub BarButtonItem_Delete_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Delete.ItemClick

        'Prompt for confirmation
        If GetSelectedDesigns.Count > 0 Then
            PanelControl_Confirm.Visible = True
        End If

    End Sub

    Private Sub BarButtonItem_Undelete_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Undelete.ItemClick

        If GetSelectedDesigns.Count > 0 Then
            'Undelete designs - no confirmation
            SetDeleteState(False)
        End If

    End Sub

    ''' <summary>
    ''' The selected designs are marked as deleted. Hiding the panel then re-enables the controls
    ''' through PanelControl_Confirm_VisibleChanged.
    ''' </summary>
    Private Sub SimpleButton_Confirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton_Confirm.Click
        'Delete from DB
        SetDeleteState(True)
        PanelControl_Confirm.Visible = False
    End Sub

    Private Sub SimpleButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton_Cancel.Click
        PanelControl_Confirm.Visible = False
    End Sub

    Private Sub BarButtonItem_SelectAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_SelectAll.ItemClick
        ' A FixedSingle border is the selection marker read by GetSelectedDesigns; the light blue
        ' back colour is only visual. m_SelectedThumb is cleared, so the merge handler falls back
        ' to the first selected thumbnail.
        For Each Ctrls As Thumbnail In MXFlowLayoutPanel_Thumbs.Controls
            ' The layout is suspended and each control repainted, so its new border and colour
            ' show at once.
            Ctrls.SuspendLayout()
            Ctrls.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            Ctrls.BackColor = System.Drawing.Color.LightBlue
            Ctrls.ResumeLayout()
            Ctrls.Refresh()
        Next
        m_SelectedThumb = Nothing
        SetUIState()
    End Sub

    Private Sub BarButtonItem_None_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_None.ItemClick
        ' Mirrors Select All: removing the border deselects every thumbnail.
        For Each Ctrls As Thumbnail In MXFlowLayoutPanel_Thumbs.Controls
            Ctrls.SuspendLayout()
            Ctrls.BorderStyle = Windows.Forms.BorderStyle.None
            Ctrls.BackColor = Color.Transparent
            Ctrls.ResumeLayout()
            Ctrls.Refresh()
        Next
        m_SelectedThumb = Nothing
        SetUIState()
    End Sub

    Private Sub BarButtonItem_Edit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Edit.ItemClick
        EditDesign()
    End Sub

    ''' <summary>
    ''' While the confirmation panel is visible, the thumbnails and the selection and Done buttons
    ''' are locked, so the selection cannot change under the pending deletion.
    ''' </summary>
    Private Sub PanelControl_Confirm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelControl_Confirm.VisibleChanged

        'Enable/disable the parent panel
        MXFlowLayoutPanel_Thumbs.Enabled = Not (PanelControl_Confirm.Visible)
        BarButtonItem_SelectAll.Enabled = Not (PanelControl_Confirm.Visible)
        BarButtonItem_None.Enabled = Not (PanelControl_Confirm.Visible)
        SimpleButton_Done.Enabled = Not (PanelControl_Confirm.Visible)
        'Build a list of labels/designs that are selected for deletion.
        If PanelControl_Confirm.Visible Then
            ' Lists the captions of thumbnails with the selection border. The list box is cleared
            ' each time the panel opens, so it matches the current selection.
            Dim query = From ctrls As Thumbnail In MXFlowLayoutPanel_Thumbs.Controls Where ctrls.BorderStyle = Windows.Forms.BorderStyle.FixedSingle Select ctrls.Caption
            ListBoxControl_Confirm.Items.Clear()
            For Each design As String In query
                ListBoxControl_Confirm.Items.Add(design)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Called by both project lists. Each change rebuilds the whole panel, which also clears the
    ''' selection.
    ''' </summary>
    Private Sub Design_ListChanged(ByVal sender As Object, ByVal e As ComponentModel.ListChangedEventArgs)

        'Refresh designs when any changes are made
        If m_DesignType = ICapabilityFile.CapabilityType.Label Then
            GetLabels()
        ElseIf m_DesignType = ICapabilityFile.CapabilityType.Keyboard Then
            GetKeyboards()
        End If

    End Sub

    Private Sub GetKeyboards()
        ' Sorting by ID sets the order of the thumbnails, and so the order used by "find next
        ' selected" and by merging.
        Dim designFiles = From designs In m_project.KeyboardDesigns Order By designs.ID Select designs
        GetDesigns(designFiles)
    End Sub

    Private Sub GetLabels()
        Dim designFiles = From designs In m_project.LabelDesigns Order By designs.ID Select designs
        GetDesigns(designFiles)
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so each item is read late-bound by member name (Name,
    ''' Filename, Thumbnail, ID, State, Type, StationeryItem). The locked flag makes a call that
    ''' arrives during a rebuild, such as one from a list event, return at once instead of
    ''' rebuilding mid-loop.
    ''' </summary>
    Private Sub GetDesigns(ByVal DesignFiles As Object)
        If locked Then Exit Sub
        Try
            locked = True
            m_Logger.Trace("refreshing design list")
            m_SelectedThumb = Nothing
            ' The controls are copied to a list first, because disposing them while looping over
            ' the live collection would change it. Clear detaches them, then each one is disposed
            ' to free its handles.
            Dim oldThumbs As List(Of Control) = Me.MXFlowLayoutPanel_Thumbs.Controls.Cast(Of Control)().ToList()
            Me.MXFlowLayoutPanel_Thumbs.Controls.Clear()
            For Each oldThumb As Control In oldThumbs
                oldThumb.Dispose()
            Next

            For Each design As Object In DesignFiles
                Dim thumb As New Thumbnail
                AddHandler thumb.MouseClick, AddressOf PreviewThumb_MouseClick
                AddHandler thumb.DoubleClick, AddressOf PreviewThumb_DoubleClick
                thumb.BorderStyle = BorderStyle.None
                thumb.Caption = design.Name
                thumb.Filename = design.Filename
                ' Tag keeps the plain design name used to build the "Copy of" and "Merge of"
                ' default names.
                thumb.Tag = design.Name
                thumb.Size = New Size(128, 128)
                thumb.ThumbnailImage = design.Thumbnail
                thumb.ID = design.ID
                ' Designs marked as deleted stay in the panel; their state is copied so menu rules
                ' and Copy and Edit can refuse them.
                thumb.State = design.State
                ' Only label designs have stationery, so keyboards keep the thumbnail default.
                If design.Type = ICapabilityFile.CapabilityType.Label Then thumb.StationeryName = design.StationeryItem.Name
                Me.MXFlowLayoutPanel_Thumbs.Controls.Add(thumb)
            Next
            ' All new thumbnails start unselected, so this turns off Copy, Delete, Edit, Merge and
            ' Undelete.
            SetUIState()
        Finally
            ' Released in Finally so a failed property read cannot leave later rebuilds blocked.
            locked = False
        End Try
    End Sub

    ''' <summary>
    ''' Edits the ID, name and type-specific settings of m_SelectedThumb's design, found by filename
    ''' in the collection for the current type. Designs marked as deleted are refused.
    ''' </summary>
    Private Sub EditDesign()

        If IsNothing(m_SelectedThumb) Then Exit Sub
        If m_SelectedThumb.State = Thumbnail.DesignStateEnum.Deleted Then
            ABMessageBox.Show("This design cannot be edited as it has been marked for deletion.", "Deleted Design", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try

            Dim designObject As DesignFileBase
            Select Case m_DesignType
                Case ICapabilityFile.CapabilityType.Keyboard
                    'Doing select instead of directly accessing collection as will be searching from different collection when multiple design types in database.
                    designObject = (From designs In m_project.KeyboardDesigns Where designs.Filename = m_SelectedThumb.Filename Select designs).FirstOrDefault
                Case ICapabilityFile.CapabilityType.Label
                    'Doing select instead of directly accessing collection as will be searching from different collection when multiple design types in database.
                    designObject = (From designs In m_project.LabelDesigns Where designs.Filename = m_SelectedThumb.Filename Select designs).FirstOrDefault
                Case Else
                    Exit Sub
            End Select

            Using dlg As New DialogNewDesign


                Dim dynamicKeyboardType As String
                Dim designType As String
                If m_DesignType = ICapabilityFile.CapabilityType.Label Then
                    ' For labels the dialog shows the current ID, name, stationery and printer. On
                    ' OK each value is written back, the design is marked AddedOrEdited, and the
                    ' panel is rebuilt.
                    Dim dialogResult = dlg.ShowDialog(m_project, Me, m_DesignType, DialogNewDesign.ActionEnum.ChangeID, m_SelectedThumb.ID, m_SelectedThumb.Tag, CType(designObject, LabelDesignFile).StationeryItem.Name, CType(designObject, LabelDesignFile).PrinterCapabilityFile, Nothing, Nothing)
                    If dialogResult = System.Windows.Forms.DialogResult.OK Then
                        designObject.Name = dlg.DesignName
                        designObject.ChangeID(dlg.ID)
                        Dim designLabelObject As LabelDesignFile = designObject
                        designLabelObject.UpdateStationery(dlg.StationeryItem)
                        designLabelObject.UpdatePrinter(dlg.PrinterType)
                        designObject.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                        GetLabels()
                    End If
                Else
                    ' VB XML axis properties read the dynamic_keyboard_type and type attributes of
                    ' the menu element in the keyboard's design XML. If the element or attribute
                    ' is absent, the value is Nothing.
                    dynamicKeyboardType = CType(designObject, KeyboardDesignFile).getDesignFile.<menu>.@<dynamic_keyboard_type>
                    designType = CType(designObject, KeyboardDesignFile).getDesignFile.<menu>.@<type>
                    Dim dialogResult = dlg.ShowDialog(m_project, Me, m_DesignType, DialogNewDesign.ActionEnum.ChangeID, m_SelectedThumb.ID, m_SelectedThumb.Tag, "", "", dynamicKeyboardType, designType)
                    If dialogResult = System.Windows.Forms.DialogResult.OK Then
                        designObject.Name = dlg.DesignName
                        ' Only the dynamic keyboard type comes back from the dialog; the design
                        ' type read above is passed in for display only.
                        CType(designObject, KeyboardDesignFile).DynamicKeyboardType = dlg.DynamicKeyboardType
                        designObject.ChangeID(dlg.ID)
                        designObject.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                        GetKeyboards()
                    End If
                End If

            End Using

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the selected designs deleted (True) or restores them to AddedOrEdited (False), in both
    ''' the project's design objects and the thumbnails. The thumbnails then match without a
    ''' rebuild.
    ''' </summary>
    Private Sub SetDeleteState(ByVal Deleted As Boolean)

        Try
            Dim SelectedDesigns As List(Of Thumbnail) = GetSelectedDesigns()

            'Set the design state and update the UI from the delete/undelete
            If SelectedDesigns.Count > 0 Then
                MXFlowLayoutPanel_Thumbs.SuspendLayout()
                For Each Thumb As Thumbnail In SelectedDesigns
                    'Skip design if it's already in the correct state (do not overwrite database)
                    If Deleted And Thumb.State = Thumbnail.DesignStateEnum.Deleted Or
                       Not Deleted And Not Thumb.State = Thumbnail.DesignStateEnum.Deleted Then
                        Continue For
                    End If
                    Dim ThumbFilename As String = Thumb.Filename
                    ' The matching design is found by filename in the collection for the current
                    ' type and cast to the shared base type, so the code below works for both
                    ' kinds.
                    Dim Design = If(m_DesignType = ICapabilityFile.CapabilityType.Label, DirectCast((From labels In m_project.LabelDesigns Where labels.Filename = ThumbFilename Select labels).FirstOrDefault, DesignFileBase), DirectCast((From keyboards In m_project.KeyboardDesigns Where keyboards.Filename = ThumbFilename Select keyboards).FirstOrDefault, DesignFileBase))
                    ' The inner Try reports a failure on one design and moves on to the rest of
                    ' the selection.
                    Try
                        If Deleted Then
                            Design.State = DesignFileBase.DesignStateEnum.Deleted
                            Thumb.State = Thumbnail.DesignStateEnum.Deleted

                        Else
                            Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                            Thumb.State = Thumbnail.DesignStateEnum.AddedOrEdited

                        End If
                    Catch ex As Exception
                        m_Logger.Error(ex)
                        Dialog_Exception.ShowDialog(ex, False, False)
                    End Try
                Next
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            ' Runs even after an error, so layout resumes and the menu state is worked out again,
            ' for example turning on Undelete once something is marked as deleted.
            MXFlowLayoutPanel_Thumbs.ResumeLayout()
            SetUIState()
        End Try

    End Sub

    ''' <summary>
    ''' Each click toggles selection. A non-right click on a selected thumbnail deselects it and
    ''' moves m_SelectedThumb to the first selected thumbnail left in panel order. Example: A, B and
    ''' C selected with C current; a left-click on C leaves A current. A right-click on a selected
    ''' thumbnail keeps it selected and only opens the menu.
    ''' </summary>
    Private Sub PreviewThumb_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim thumb As Thumbnail = sender
        If thumb.BorderStyle = BorderStyle.FixedSingle Then
            'If this thumb was selected then deselect it and clear the selected thumb
            If Not e.Button = Windows.Forms.MouseButtons.Right Then
                thumb.BorderStyle = BorderStyle.None
                thumb.BackColor = Color.Transparent
                'Find the next one selected
                m_SelectedThumb = Nothing
                For Each t As Thumbnail In MXFlowLayoutPanel_Thumbs.Controls
                    If t.BorderStyle = BorderStyle.FixedSingle Then
                        m_SelectedThumb = t
                        Exit For
                    End If
                Next
            End If
        Else
            'If this thumb was not selected then select it
            thumb.BorderStyle = BorderStyle.FixedSingle
            thumb.BackColor = Color.LightBlue
            m_SelectedThumb = thumb
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            PopupMenu_Actions.ShowPopup(System.Windows.Forms.Cursor.Position)
        End If

        SetUIState()
    End Sub

    ''' <summary>
    ''' Opens every design in the current type's collection whose filename matches the clicked
    ''' thumbnail; sender.Filename is read late-bound. A wait cursor is shown while designs open.
    ''' </summary>
    Private Sub PreviewThumb_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.WaitCursor
        If m_DesignType = ICapabilityFile.CapabilityType.Label Then
            For Each design As LabelDesignFile In m_project.LabelDesigns
                If design.Filename = sender.Filename Then
                    design.Open()
                End If
            Next
        Else
            For Each design As KeyboardDesignFile In m_project.KeyboardDesigns
                If design.Filename = sender.Filename Then
                    design.Open()
                End If
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enables menu items from the number of selected thumbnails and how many of them are marked as
    ''' deleted.
    ''' </summary>
    Private Sub SetUIState()

        'Get nr of currently selected designs
        Dim selDesigns As List(Of Thumbnail) = GetSelectedDesigns()

        Dim nrSelDeletedDesigns As Integer
        ' Counts selected designs marked as deleted; any such design turns on Undelete.
        If Not selDesigns Is Nothing Then
            nrSelDeletedDesigns = (From thumbs As Thumbnail In selDesigns Where thumbs.State = Thumbnail.DesignStateEnum.Deleted Select thumbs).Count
        Else
            nrSelDeletedDesigns = 0
        End If

        'Set menu state
        If nrSelDeletedDesigns = 0 Then
            BarButtonItem_Undelete.Enabled = False
        Else
            BarButtonItem_Undelete.Enabled = True
        End If


        ' One live design turns on Copy, Delete and Edit. One deleted design turns on only Delete
        ' (plus Undelete). Two or more turn on Delete and Merge. None turns all four off. For
        ' labels, Merge stays hidden whatever this sets.
        Select Case selDesigns.Count
            Case 1
                If nrSelDeletedDesigns = 0 Then
                    BarButtonItem_Copy.Enabled = True
                    BarButtonItem_Delete.Enabled = True
                    BarButtonItem_Edit.Enabled = True
                    BarButtonItem_Merge.Enabled = False
                Else
                    BarButtonItem_Copy.Enabled = False
                    BarButtonItem_Delete.Enabled = True
                    BarButtonItem_Edit.Enabled = False
                    BarButtonItem_Merge.Enabled = False

                End If
            Case Is > 1
                BarButtonItem_Copy.Enabled = False
                BarButtonItem_Edit.Enabled = False
                BarButtonItem_Delete.Enabled = True
                BarButtonItem_Merge.Enabled = True
            Case Else
                BarButtonItem_Copy.Enabled = False
                BarButtonItem_Delete.Enabled = False
                BarButtonItem_Edit.Enabled = False
                BarButtonItem_Merge.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The selection is every thumbnail with a FixedSingle border, in panel order. The result is
    ''' never Nothing, though it may be empty.
    ''' </summary>
    Private Function GetSelectedDesigns() As List(Of Thumbnail)
        Return (From thumbs As Thumbnail In MXFlowLayoutPanel_Thumbs.Controls Where thumbs.BorderStyle = Windows.Forms.BorderStyle.FixedSingle Select thumbs).ToList
    End Function

#End Region

    ''' <summary>
    ''' Friend so other code in the assembly can force a reload. The timer is stopped first so it
    ''' does not tick again, and the watcher is muted during the rebuild and turned back on in
    ''' Finally.
    ''' </summary>
    Friend Sub RefreshDesigns()

        Try
            m_FileSystemWatcherTimer.Enabled = False
            FileSystemWatcher_Designs.EnableRaisingEvents = False
            m_Logger.Debug("Refreshing designs")
            If m_DesignType = ICapabilityFile.CapabilityType.Keyboard Then
                GetKeyboards()
            ElseIf m_DesignType = ICapabilityFile.CapabilityType.Label Then
                GetLabels()
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            FileSystemWatcher_Designs.EnableRaisingEvents = True
        End Try

    End Sub

    Private Sub GetScreenTexts()
        ' The whole "title - type" string is passed to translation as one key, and the tab text
        ' mirrors the result.
        Me.Text = Localisation.Translate.GetScreenText($"{ Me.Text} - {m_DesignType.ToString()}")
        Me.TabText = Me.Text

        'Get screen texts for popup menu
        For Each item As DevExpress.XtraBars.BarItem In Me.BarManager_Main.Items
            item.Caption = Localisation.Translate.GetScreenText(item.Caption)
            item.Hint = Localisation.Translate.GetScreenText(item.Hint)
        Next

        GetScreenTextsRecurse(Me.LayoutControl_Design)
        GetScreenTextsRecurse(Me.LayoutControl_Delete)
    End Sub

#Region "Design Merging"

    ''' <summary>
    ''' Merges every selected design into a new one. If no thumbnail was clicked, the first selected
    ''' one supplies the default ID and stationery. Example: with A and B selected, the default name
    ''' is "Merge of A, B".
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem_Merge.ItemClick

        Dim fullFile As String = ""

        Try

            If IsNothing(m_SelectedThumb) Then m_SelectedThumb = GetSelectedDesigns().FirstOrDefault
            If IsNothing(m_SelectedThumb) Then Exit Sub

            fullFile = m_SelectedThumb.Filename

            Dim selectedDesigns = GetSelectedDesigns()

            Using dlg As New DialogNewDesign
                Dim dialogResult = dlg.ShowDialog(m_project, Me, m_DesignType, DialogNewDesign.ActionEnum.Copying, m_SelectedThumb.ID, $"{Translate.GetScreenText("Merge of")} {String.Join(", ", selectedDesigns.Select(Function(s) s.Tag))}", m_SelectedThumb.StationeryName, "", Nothing, Nothing)
                If dialogResult = System.Windows.Forms.DialogResult.OK Then

                    ' Filenames are passed in panel order, which follows design ID. The merge
                    ' itself is the project's keyboard merge, and the panel is rebuilt afterwards.
                    Dim designs As List(Of String) = (From s As Thumbnail In selectedDesigns Select s.Filename).ToList

                    m_project.MergeKeyboardDesigns(designs, dlg.DesignName, dlg.DesignFileName, dlg.ID)

                    Select Case m_DesignType
                        Case ICapabilityFile.CapabilityType.Keyboard
                            GetKeyboards()
                        Case ICapabilityFile.CapabilityType.Label
                            GetLabels()
                    End Select

                End If
            End Using
        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try


    End Sub

#End Region

End Class
