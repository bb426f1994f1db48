Imports log4net
Imports GalleNix
Imports System.ComponentModel
Imports JobManager
Imports DevExpress
Imports RUA_Interface
Imports Database
Imports Localisation

Partial Public Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ENUMS"

#End Region

#Region "Start Members"

#End Region
#Region "Job State"
#End Region

#Region "Sub Forms"

#End Region

#Region "Logging"
    'Get a logger
#End Region

#Region "Constants"
#End Region

#Region "Shared Methods"

#Region "Scales"

    Private Sub GetNetworkScales(ByRef NetworkScales As List(Of NetworkScale))
        m_Logger.Debug("Getting network scales")

        ' CollectTotals is the only type that passes True here, and it also chooses which
        ' exception is thrown when no scales come back.
        Dim Rebooting As Boolean = IIf(m_CommunicationType = CommunicationTypeEnum.CollectTotals, True, False)

        ' A list passed in is filtered and shown as it is. When Nothing is passed, a fresh list is
        ' loaded and handed back through the ByRef parameter, so later calls can pass it again and
        ' skip the database read.
        If NetworkScales Is Nothing Then
            'Get a list of available scales
            Dim Networks As List(Of NetworkScale) = SQLCEDatabaseFunctions.GetNetworkScales( _
                True, _
                Rebooting, _
                True, _
                False _
            )
            NetworkScales = New List(Of NetworkScale)
            ' Cleared before refilling so that loading again does not pile up duplicates. Scales
            ' with no serial number are kept aside and are never shown in the tree.
            m_NetworkScalesNoSerial.Clear()
            For Each Network As NetworkScale In Networks
                If Not String.IsNullOrEmpty(Network.SerialNumber) Then
                    NetworkScales.Add(Network)
                Else
                    m_NetworkScalesNoSerial.Add(Network)
                End If
            Next
        End If

        Dim SelectedCheckState As CheckState
        'Check for a multistore scale when the user does not have the multistore feature set.
        Try
            ' The rights check reports a refusal by throwing, so any exception here is handled as
            ' the user lacking the multistore feature.
            LoggedInUserRights.IsMultiStoreFeatureSetAllowed()
        Catch ex As Exception
            'Permissions exception
            Dim Cnt As Integer = NetworkScales.Count
            ' Band 0 is searched for the default store. Without one, communications cannot go
            ' ahead under the licence limit.
            Dim DefaultStore As StoreObject = SQLCEDatabaseFunctions.GetStoresInBand(0).Where(Function(x As StoreObject) x.IsDefault).FirstOrDefault

            If DefaultStore Is Nothing Then
                'There is no default store, throw an exception
                Throw New ApplicationException(Translate.GetScreenText("With your current license you are only allowed to do communications to scales configured in the Default Store which must be assigned the Default Band."))
            End If

            'they have no permissions so limit to the one store.
            For ipos As Integer = 0 To Cnt - 1
                If NetworkScales(Cnt - 1 - ipos).StoreID <> 0 Then NetworkScales.Remove(NetworkScales(Cnt - 1 - ipos))
            Next
        End Try

        ' GetScaleCount tells apart "none defined at all" from "defined but none returned", so the
        ' user gets the right message.
        If NetworkScales.Count = 0 Then
            'No scales were returned, why
            Dim Count As Integer = SQLCEDatabaseFunctions.GetScaleCount()
            If Count > 0 Then
                If Rebooting = False Then
                    Throw New NoScalesEnabledException
                Else
                    Throw New NoScalesDefinedForTotalsException
                End If
            Else
                Throw New NoScalesDefinedException
            End If
        End If


        If m_CommunicationType = CommunicationTypeEnum.SendChanges Then
            'Remove scales that do not have changes
            m_NetworkScales = New List(Of NetworkScale)
            'refresh the CF data for changes check
            Globals.CurrentProject.DatabaseDesigns(0).Database.LoadDataFromSQLDatabase()
            For Each Ns As NetworkScale In NetworkScales
                If Globals.CurrentProject.DatabaseDesigns(0).Database.HasChanges(Ns.TimeStamp, Ns.BandID, Ns) Then
                    m_NetworkScales.Add(Ns)
                End If
            Next
            If m_NetworkScales.Count = 0 Then
                'No scale has changes, so reset the database dirty change flag and throw no changes exception.
                Globals.CurrentProject.DatabaseDesigns(0).Database.AcceptChanges(False)
                Throw New ApplicationException(Translate.GetScreenText("There are no changes to send"))
            Else
                ' The Next button is relabelled only when at least one scale has changes.
                WizardControl_Transfer.NextText = STR_START_TRANSFER
            End If
        Else
            ' This is the same list instance, so clearing DetectedDetails below also changes the
            ' objects held by the caller.
            m_NetworkScales = NetworkScales
            'Clear out any ping results that may be machine specific
            For Each Ns As NetworkScale In m_NetworkScales
                Ns.DetectedDetails = Nothing
            Next
        End If

        ' For Receive nothing is pre-checked and select all or none is disabled, so the user picks
        ' scales one at a time.
        If m_CommunicationType <> CommunicationTypeEnum.Receive Then
            'Check the database networks.
            SelectedCheckState = CheckState.Checked
            BarButtonItem_Scales_SelectAll.Enabled = True
            BarButtonItem_Scales_SelectNone.Enabled = True
        Else
            'Do not check the database networks.
            SelectedCheckState = CheckState.Unchecked
            BarButtonItem_Scales_SelectAll.Enabled = False
            BarButtonItem_Scales_SelectNone.Enabled = False
        End If
        ' LoadNetworks reads m_NetworkScales, so it must run after that list is set. It throws if
        ' the tree ends up empty.
        LoadNetworks()
        ' The CheckState is converted to the Boolean parameter: Unchecked (0) gives False and
        ' Checked gives True.
        SetNodeCheckedStatus(MxTreeView_NetworkScales.Nodes, SelectedCheckState)
        MxTreeView_NetworkScales.Sort()
        'Expand the tree
        MxTreeView_NetworkScales.ExpandAll()
    End Sub


    ''' <summary>
    ''' Builds a tree of bands, then stores, then scales. Keys are IDs, and the tags hold the band
    ''' DataRow, the StoreObject and the NetworkScale.
    ''' </summary>
    Private Sub LoadNetworks()
        Dim BandIDName As String
        Dim BandDescName As String

        Dim Bands As MXTable = Globals.CurrentProject.DatabaseDesigns(0).Database.GetBandTable()

        BandIDName = Bands.GetColumnLongName("BANDID")
        BandDescName = Bands.GetColumnLongName("DESC")

        For Each BandRow As DataRow In Bands.Rows
            Dim BandID As Integer = CInt(BandRow(BandIDName))


            Dim BandNode As TreeNode = MxTreeView_NetworkScales.Nodes.Add(BandID.ToString, CStr(BandRow(BandDescName)), CInt(Images.Band16x16), CInt(Images.Band16x16))

            'Get the stores in the band
            Dim Stores As List(Of StoreObject) = SQLCEDatabaseFunctions.GetStoresInBand(BandID)

            BandNode.Tag = BandRow
            For Each Store As StoreObject In Stores
                'Add the store to the band
                Dim StoreNode As TreeNode = BandNode.Nodes.Add(Store.ID.ToString, Store.StoreName, CInt(Images.Store16x16), CInt(Images.Store16x16))

                'Add the scales to the store
                Dim LocalNetworks = m_NetworkScales.Where(Function(x As NetworkScale) x.StoreID = Store.ID).ToList

                StoreNode.Tag = Store
                For Each Network As NetworkScale In LocalNetworks
                    ' For Receive, only scales whose type and version match the project database
                    ' are listed. Every other type lists all scales.
                    If m_CommunicationType <> CommunicationTypeEnum.Receive Or (m_CommunicationType = CommunicationTypeEnum.Receive And _
                                    Network.NetworkType = Globals.CurrentProject.Database.ScaleType And _
                                    Network.NetworkVersion = Globals.CurrentProject.Database.Version) Then
                        'If the scale version matches the database version add it to the tree
                        Dim ScaleItemText As String
                        ' In an XSM SERIES project the network type is put in front of each label.
                        If Globals.CurrentProject.Scale.ToUpperInvariant() <> "XSM SERIES" Then
                            ScaleItemText = Network.ToString
                        Else
                            ScaleItemText = String.Format("{0}: {1}", Network.NetworkType, Network)
                        End If
                        Dim ScaleNode As TreeNode = StoreNode.Nodes.Add(Network.NetworkID.ToString, ScaleItemText, CInt(Images.PriceScale), CInt(Images.PriceScale))
                        ScaleNode.Tag = Network
                    End If
                Next
                ' Stores and bands left empty are removed, so every node on the third level is a
                ' scale. NetworkCount depends on this.
                If StoreNode.Nodes.Count = 0 Then
                    StoreNode.Remove()
                End If
            Next
            'Remove bands that are not going to be displayed
            If BandNode.Nodes.Count = 0 Then
                BandNode.Remove()
            End If
        Next

        ' Reached, for example, when a Receive finds no scale that matches the project version.
        If MxTreeView_NetworkScales.Nodes.Count = 0 Then
            Throw New NoScalesMatchingProjectException()
        End If
    End Sub

    Private Shared Sub SetCheckState(ByVal NewCheckState As CheckState, ByVal CheckedListBox As DevExpress.XtraEditors.CheckedListBoxControl)
        ' Does nothing when the list is Nothing.
        If Not CheckedListBox Is Nothing Then
            For Each ListItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBox.Items
                ListItem.CheckState = NewCheckState
            Next
        End If
    End Sub

#End Region

#Region "Design Display"

    ''' <summary>
    ''' Toggles the selected state of the design render
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PreviewThumb_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ThumbBox As Thumbnail = CType(sender, Thumbnail)
        ' The border style doubles as the selection flag: FixedSingle means the thumbnail is
        ' selected.
        If ThumbBox.BorderStyle = BorderStyle.FixedSingle Then
            ThumbBox.BorderStyle = BorderStyle.None
            ThumbBox.BackColor = Color.Transparent
        Else
            ThumbBox.BorderStyle = BorderStyle.FixedSingle
            ThumbBox.BackColor = Color.LightBlue
        End If
    End Sub

    ''' <summary>
    ''' Sets the selected state of the design renders.
    ''' </summary>
    ''' <param name="Selected">True to set all selected, false to set all unselected.</param>
    ''' <remarks></remarks>
    Private Shared Sub SetDesignSelectedState(ByVal Selected As Boolean, ByVal Flow As MXFlowLayoutPanel)
        ' Every control in Flow must be a Thumbnail, or CType throws.
        For Each ctl As Object In Flow.Controls
            Dim ThumbBox As Thumbnail = CType(ctl, Thumbnail)
            With ThumbBox
                .SuspendLayout()
                If Selected Then
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = Color.LightBlue
                Else
                    .BorderStyle = BorderStyle.None
                    .BackColor = Color.Transparent
                End If
                .ResumeLayout()
                .Refresh()
            End With
        Next
    End Sub

    ''' <summary>
    ''' Rounds up a date/time to the nearest time span (usually a minute, 10 minutes or an hour)
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <param name="TS"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function RoundUpTime(ByVal DT As Date, ByVal TS As TimeSpan) As Date
        ' Example with TS of 10 minutes: 10:03 becomes 10:10, while 10:10 stays 10:10 because of
        ' the -1. A zero TS throws a DivideByZeroException. The result's Kind is Unspecified
        ' whatever DT was.
        Return New Date(((DT.Ticks + TS.Ticks - 1) \ TS.Ticks) * TS.Ticks)
    End Function

#End Region

#End Region

#Region "comms"

    Public ReadOnly Property CommunicationsStatus() As JobProcessor.JobStateEnum
        Get
            Return m_JobState
        End Get
    End Property

    ''' <summary>
    ''' Are we sending post trigger data to the scales?
    ''' </summary>
    ''' <param name="TableNames">the list of tables we are going to send</param>
    ''' <param name="CommunicationType">the type of communication</param>
    ''' <remarks>
    ''' This happens with SS and LPC tables
    ''' 
    ''' We have to send the reboot command to the scale so that the scale reboots.  This has to be at the end of the list of tables we
    ''' are going to send
    ''' </remarks>
    Private Sub AddRebootCommand( _
        ByRef TableNames As List(Of String), _
        ByVal CommunicationType As CommunicationTypeEnum, _
        ByVal NetworkScales As List(Of NetworkScale) _
    )

        'Are there any lanhc networks?
        Dim LanHCNetwork As Boolean = False
        ' Only XS, XSM and M SERIES networks lead to the reboot prompt.
        For Each Network As NetworkScale In NetworkScales
            If Network.NetworkType = "XS SERIES" Or _
                Network.NetworkType = "XSM SERIES" Or _
                Network.NetworkType = "M SERIES" Then LanHCNetwork = True
        Next

        ' The Contains check means REB_WARM is never added twice and the user is not asked twice.
        If Not TableNames.Contains("REB_WARM") And LanHCNetwork Then
            Dim JustSecurityTables As New List(Of MXTable)
            JustSecurityTables.Add(Globals.CurrentProject.DatabaseDesigns(0).Database.GetTableByShortName("SS"))
            JustSecurityTables.Add(Globals.CurrentProject.DatabaseDesigns(0).Database.GetTableByShortName("LPC"))
            'Remove tables from the list that are not in the database
            JustSecurityTables.RemoveAll(Function(tbls As MXTable) Not tbls.HasData)
            'Get the number of SEC records being sent
            Dim Rows As Integer = 0
            Dim Recs As Integer = 0
            ' Rows counts every row of the security tables being sent. Recs counts only the rows
            ' that IsInConfig reports for these scales. In the exit test below, And binds tighter
            ' than Or.
            For Each Security As MXTable In JustSecurityTables
                If TableNames.Contains(Security.TableName) Then
                    Rows += Security.Rows.Count
                    ' Every row must be an MXDalilyConfig.MXRow, or DirectCast throws.
                    Recs += (From tblrow As DataRow In Security.Rows Where DirectCast(tblrow, MXDalilyConfig.MXRow).IsInConfig(NetworkScales) Select tblrow).Count
                End If
            Next

            'There are a couple of ways out...
            '   1. We are download changes, but there are no SEC records to send (don't know how that could happen unless they just firmware updated the scale.
            '   2. Rows = 0 ... there are no SEC records in the tables
            If CommunicationType = CommunicationTypeEnum.SendChanges And Recs <= 0 Or Rows = 0 Then Return

            'Allow them to decide if they want to reboot.
            Dim Message As String = String.Format( _
            Translate.GetScreenText("The table(s) listed below are being downloaded, " + _
                                    "these require the scale(s) to be rebooted for the changes to take effect.{0}{0}{1}{0}{0}" + _
                                    "Do you want the scale(s) to be automatically rebooted after communications completes?"), _
                                    vbCrLf, _
                                    String.Join(vbCrLf, JustSecurityTables))
            ' Only Yes adds the reboot. No sends the tables without one.
            If GalleNix.Common.ShowMessage(Message, _
                                  Translate.GetScreenText("Reboot"), _
                                  MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question, _
                                  MessageBoxDefaultButton.Button1, _
                                  Me) = Windows.Forms.DialogResult.Yes Then
                m_Logger.DebugFormat("Tables {0} are being sent with data, adding reboot ({1}) to TableNames", _
                                     String.Join(",", JustSecurityTables), "REB_WARM")

                ' Appended after the tables already in the list, because the reboot has to come at
                ' the end.
                TableNames.Add("REB_WARM")
            End If
        End If
    End Sub

    Private Shared Sub SetNodeCheckedStatus(ByVal TreeNodes As TreeNodeCollection, ByVal Checked As Boolean)
        For Each tn As TreeNode In TreeNodes
            tn.Checked = Checked
            SetNodeCheckedStatus(tn.Nodes, Checked)
        Next
    End Sub

    ''' <summary>
    ''' Counts only third-level (scale) nodes. The function name acts as the running total and
    ''' starts at 0.
    ''' </summary>
    Private Function NetworkCount(ByVal SelectedOnly As Boolean) As Integer
        For Each bandNode As TreeNode In MxTreeView_NetworkScales.Nodes
            For Each StoreNode As TreeNode In bandNode.Nodes
                For Each Node As TreeNode In StoreNode.Nodes
                    If SelectedOnly Then
                        If Node.Checked Then NetworkCount += 1
                    Else
                        NetworkCount += 1
                    End If
                Next
            Next
        Next
    End Function


    ''' <summary>
    ''' Check to see if we can turn off remote control sessions
    ''' </summary>
    ''' <returns>True if we can continue or false if not</returns>
    ''' <remarks></remarks>
    Private Function StopRemoteControlSessions() As Boolean
        'Do we have remote control sessions open.
        If EditorManager.AreRemoteControlSessionsActive() Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim Result As Windows.Forms.DialogResult
                ' For DetectScale the user is not given a choice, and OK is treated as Yes.
                If m_CommunicationType <> CommunicationTypeEnum.DetectScale Then
                    'Yes so tell them that we need to turn them off before we can continue.
                    Result = ABMessageBox.ShowNoTranslate(Me, _
                        String.Format(Translate.GetScreenText("Remote control sessions are currently active. These must be closed before communications can continue, do you want to close them all now?{0}{0}Clicking on No will cancel communications."), vbCrLf), _
                        Translate.GetScreenText("Confirm"), _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)
                Else
                    ABMessageBox.Show("Remote control sessions are currently active. These will be closed before communications can continue, click on OK to close them all now or close them manually.", "Confirm", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Result = Windows.Forms.DialogResult.Yes
                End If

                If Result = Windows.Forms.DialogResult.No Then
                    Return False
                End If

                'Ok they say close them so now close them
                EditorManager.StopAllRemoteControlSessions()
                ' Checked again after stopping. If any session is still open, False is returned
                ' and communications are cancelled.
                If EditorManager.AreRemoteControlSessionsActive() Then
                    'Check to see if we have stopped them and if not return False
                    ABMessageBox.Show(Me, "Failed to stop all remote control sessions. Communications will be cancelled, please close all the remote control sessions manually and try again.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                Return True
            Finally
                ' Runs on every return path and on exceptions, so the wait cursor is always
                ' cleared.
                Me.Cursor = Cursors.Default
            End Try
        Else
            'We don't have any active remote control sessions.
            Return True
        End If
    End Function

#End Region

#Region "Initialisation"

    ''' <summary>
    ''' Load the images we are going to use
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadImages()
        'Load the normal images first
        ImageList_Main.Images.Add(My.Resources.Database)
        ' Images are looked up by position, so adding, removing or reordering entries shifts every
        ' later index.
        ImageList_Main.Images.Add(My.Resources.Gear)
        ImageList_Main.Images.Add(My.Resources.Media)
        ImageList_Main.Images.Add(My.Resources.Keyboard)
        ImageList_Main.Images.Add(My.Resources.Label)
        ImageList_Main.Images.Add(My.Resources.Target)

        'Banks and Scales
        ImageList_Main.Images.Add(My.Resources.Band_16x16)
        ImageList_Main.Images.Add(My.Resources.Store_16x16)

        ImageList_Main.Images.Add(My.Resources.Scale)


        Select Case m_CommunicationType
            Case CommunicationTypeEnum.CollectTotals
                WizardControl_Transfer.TitleImage = My.Resources.CollectTotals
            Case CommunicationTypeEnum.Receive
                WizardControl_Transfer.TitleImage = My.Resources.Receive
            Case CommunicationTypeEnum.Send
                WizardControl_Transfer.TitleImage = My.Resources.Send
            Case CommunicationTypeEnum.SendChanges
                WizardControl_Transfer.TitleImage = My.Resources.Refresh
            Case Else
                WizardControl_Transfer.TitleImage = My.Resources.Wizard
        End Select
    End Sub

    ''' <summary>
    ''' Translations
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetScreenTexts()
        'This screens title
        Me.Text = Translate.GetScreenText(Me.Text)

        'The Wizard Control
        WizardControl_Transfer.Text = Translate.GetScreenText(WizardControl_Transfer.Text)
        'Welcome Page
        WelcomeWizardPage_Transfer.Text = Translate.GetScreenText(WelcomeWizardPage_Transfer.Text)


        'Completed Ok Page
        CompletionWizardPage_Transfer.Text = Translate.GetScreenText(CompletionWizardPage_Transfer.Text)

        'Buttons
        WizardControl_Transfer.CancelText = Translate.GetScreenText(WizardControl_Transfer.CancelText)
        WizardControl_Transfer.FinishText = Translate.GetScreenText(WizardControl_Transfer.FinishText)

        'All the wizard control pages
        For Each Wp As Object In WizardControl_Transfer.Pages
            ' The exact type name matches plain WizardPage only. The welcome and completion pages
            ' are translated above and are not translated a second time here.
            If Wp.GetType.ToString = "DevExpress.XtraWizard.WizardPage" Then _
                Wp.Text = Translate.GetScreenText(Wp.Text)
        Next

        'All the bar items (basically tool strips, menus etc
        For Each dt As DevExpress.XtraBars.BarItem In BarManager_Comms.Items
            ' Items tagged "-" are left as they are. Items with no Tag compare as an empty string
            ' and are translated.
            If dt.Tag <> "-" Then
                dt.Caption = Translate.GetScreenText(dt.Caption)
                dt.Hint = Translate.GetScreenText(dt.Hint)
            End If
        Next

        'Get all the layout control texts
        Globals.GetScreenTextsRecurse(LayoutControl_Config)
        Globals.GetScreenTextsRecurse(LayoutControl_Database)
        Globals.GetScreenTextsRecurse(LayoutControl_Keyboard)
        Globals.GetScreenTextsRecurse(LayoutControl_Keyboard)
        Globals.GetScreenTextsRecurse(LayoutControl_Labels)
        Globals.GetScreenTextsRecurse(LayoutControl_Media)
        Globals.GetScreenTextsRecurse(LayoutControl_PostingProgress)
        Globals.GetScreenTextsRecurse(LayoutControl_Scales)
        Globals.GetScreenTextsRecurse(LayoutControl_SelectData)
        Globals.GetScreenTextsRecurse(LayoutControl_Completed)
    End Sub

#End Region

#Region "progress bars"

    Private Sub SetProgressBarMaximum(ByVal PB As DevExpress.XtraEditors.ProgressBarControl, ByVal MaxValue As Integer)
        ' When called from another thread, the work is marshalled with a synchronous Invoke, so
        ' the caller blocks until the UI thread has run it.
        If Me.InvokeRequired = True Then
            Dim cb As New SetProgressBarMaximum_CallBack(AddressOf SetProgressBarMaximum)
            Invoke(cb, New Object() {PB, MaxValue})
        Else
            PB.Properties.Maximum = MaxValue
        End If
    End Sub

#End Region

#Region "scale list box"

    Private Sub SetSetGridDataSource(ByVal GC As DevExpress.XtraGrid.GridControl, ByVal DataSource As Object)
        If Me.InvokeRequired = True Then
            Dim cb As New SetSetGridDataSource_CallBack(AddressOf SetSetGridDataSource)
            Invoke(cb, New Object() {GC, DataSource})
        Else
            GC.DataSource = DataSource
        End If
    End Sub

    Private Sub CheckAllItems(ByVal CLB As DevExpress.XtraEditors.CheckedListBoxControl, ByVal Checked As CheckState)
        If Me.InvokeRequired = True Then
            Dim cb As New CheckAllItems_CallBack(AddressOf CheckAllItems)
            Invoke(cb, New Object() {CLB, Checked})
        Else
            For Each ClbItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CLB.Items
                ClbItem.CheckState = Checked
            Next
        End If
    End Sub

#End Region

#Region "WizardControl_Transfer"

#End Region
#Region "Controls"

#End Region
End Class
