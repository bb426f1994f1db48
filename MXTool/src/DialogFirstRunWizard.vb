Imports System.Threading
Imports DevExpress.XtraWizard
Imports Database_Editor
Imports System.Text
Imports Asset_Scanner
Imports GalleNix
Imports Localisation

Public Class DialogFirstRunWizard

#Region "Constants"

	''' <summary>
	''' This is an index into ImageList_Main, which LoadImages fills, so it must match the order of
	''' the images added there.
	''' </summary>
	Private Const INT_ASSET_TYPE_IMAGEINDEX As Integer = 2
	Private Const INT_PORT_NUMBER_IMAGEINDEX As Integer = 1

#End Region

#Region " Private Consts "
	Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(DialogFirstRunWizard))
#End Region

#Region " Constructors "
	Public Sub New()
		' This call is required.
		InitializeComponent()

		' With fading on, the form starts hidden, and FadeIn in the Shown handler makes it
		' visible.
		If Database.MXSettings.Gen_Fade Then
			Me.Opacity = 0
			WizardControl_FirstRun.AllowTransitionAnimation = True
		Else
			Me.Opacity = 255
			WizardControl_FirstRun.AllowTransitionAnimation = False
		End If

		' Add any initialization after the InitializeComponent() call.
		LoadImages()
		GetScreenTexts()
	End Sub
#End Region

#Region " Private Variables "
	Private m_ProjectCreated As Boolean
	Private m_SelectedAsset As ScannedAsset
#End Region

#Region "Form Functions"

	Private Sub DialogFirstRunWizard_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' fade
		If Database.MXSettings.Gen_Fade Then WindowControl.FadeOut(Me.Handle, 0, 255)
	End Sub
#End Region

	Private Sub DialogFirstRunWizard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		' fade
		If Database.MXSettings.Gen_Fade Then WindowControl.FadeIn(Me.Handle, 0, 255)
		' Setting TopMost on and then off brings the form to the front without leaving it always
		' on top.
		TopMost = True

		' bring to front
		BringToFront()
		TopMost = False
	End Sub

	Private Sub SimpleButton_Rescan_Click(sender As Object, e As EventArgs) Handles SimpleButton_Rescan.Click
		Try
			Me.Cursor = Cursors.WaitCursor
			' Rescanning rebuilds the tree and drops the old selection, so Next is turned off
			' until a new scale is clicked.
			WizardControl_FirstRun.SelectedPage.AllowNext = False
			Me.Scan(False)
		Catch ex As Exception
			m_Logger.Error(ex)
			Dialog_Exception.ShowDialog(ex, False, False)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub SimpleButton_Detect_Click(sender As Object, e As EventArgs) Handles SimpleButton_Detect.Click
		' Only an empty entry is rejected here. The edit mask limits the text to host name syntax.
		If TextEdit_IPAddress.Text = "" Then
			ABMessageBox.Show("Please supply a valid IP address", "Invalid IP", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Else
			Try
				Me.Cursor = Cursors.WaitCursor
				WizardControl_FirstRun.SelectedPage.AllowNext = False
				Me.Scan(True)
			Catch ex As Exception
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(ex, False, False)
			Finally
				Me.Cursor = Cursors.Default
			End Try
		End If
	End Sub

	Private Sub SimpleButton_Settings_Click(sender As Object, e As EventArgs) Handles SimpleButton_Settings.Click
		Try
			Using DialogPreferences As New DialogPreferences
				DialogPreferences.ShowDialog(Me)
			End Using
		Catch ex As Exception
			m_Logger.Error(ex)
			Dialog_Exception.ShowDialog(ex, False, False)
		End Try
	End Sub

	Private Sub SimpleButton_Networks_Click(sender As Object, e As EventArgs) Handles SimpleButton_Networks.Click
		Try
			Using DialogNetworkEditor As New DialogNetworkEditor
				AddHandler DialogNetworkEditor.DoCommunications, AddressOf DoCommunications
				AddHandler DialogNetworkEditor.RemoteControl, AddressOf StartRemoteControl
				DialogNetworkEditor.ShowDialog(Me)
				' The handlers are removed before the Using block disposes the editor.
				RemoveHandler DialogNetworkEditor.DoCommunications, AddressOf DoCommunications
				RemoveHandler DialogNetworkEditor.RemoteControl, AddressOf StartRemoteControl
			End Using
		Catch ex As Exception
			m_Logger.Error(ex)
			Dialog_Exception.ShowDialog(ex, False, False)
		End Try
	End Sub

	Private Sub SimpleButton_Schedules_Click(sender As Object, e As EventArgs) Handles SimpleButton_Schedules.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Using form = New DialogMXScheduleEditor
				form.ShowDialog(Me)
			End Using
		Catch ex As Exception
			m_Logger.Error(ex)
			Dialog_Exception.ShowDialog(ex, False, False)
		End Try
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub TreeView_DetectedScales_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView_DetectedScales.NodeMouseClick
		' The tree is built as scale type, then port, then scanned asset, and only level 2 nodes
		' are ScannedAsset objects. That is what makes the cast safe, and why Next is only enabled
		' when a level 2 node is clicked.
		If e.Node.Level = 2 Then
			Dim Asset As ScannedAsset = e.Node
			m_SelectedAsset = Asset
			WizardControl_FirstRun.SelectedPage.AllowNext = True
		Else
			m_SelectedAsset = Nothing
			WizardControl_FirstRun.SelectedPage.AllowNext = False
		End If
	End Sub

	Private Sub WizardControl_FirstRun_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles WizardControl_FirstRun.SelectedPageChanging

		If e.Direction = Direction.Forward Then
			WizardForward(e)
		Else
			WizardBackward(e)
		End If

	End Sub

	Private Sub WizardForward(e As WizardPageChangingEventArgs)
		' Choice 0 jumps straight to the configure page and choice 2 to the completion page.
		' Choice 1 leaves the default next page, which is the scan page. When a project is
		' created, going back is turned off on the target page.
		If e.PrevPage Is WizardPage_Project Then
			Select Case RadioGroup_Project.SelectedIndex
				Case 0
					Try
						If ProjectFunctions.CreateProject(Me, Nothing, True) Then
							m_ProjectCreated = True
							e.Page = WizardPage_ConfigureApplication
							e.Page.AllowBack = False
						Else
							e.Cancel = True
						End If
					Catch ex As Exception
						e.Cancel = True
						m_Logger.Error(ex)
						Dialog_Exception.ShowDialog(ex, False, False)
					Finally
						' Any cancel at this step, whether from a false result or an exception,
						' leaves a partly created project, so project creation is cancelled.
						If e.Cancel Then
							' The wizard is going to exit due to an exception. Make sure the project is closed
							Projects.CancelProjectCreation(CurrentProject)
						End If
					End Try
				Case 1
					' do nothing
				Case 2
					Try
						Dim strMessage As String = ""
						If ProjectFunctions.ImportProject(Me, False, strMessage) Then
							m_ProjectCreated = True
							e.Page = CompletionWizardPage_FirstRun
							e.Page.AllowBack = False
						Else
							e.Cancel = True
						End If
					Catch ex As Exception
						e.Cancel = True
						m_Logger.Error(ex)
						' The last opened project filename is cleared so the failed import is not
						' kept as the last opened project.
						Database.MXSettings.App_LastOpenedProjectFilename = ""
						Database.MXSettings.SaveSettings()
						ABMessageBox.ShowNoTranslate(Translate.GetScreenText("An error occured whilst importing the project:") & vbCrLf & vbCrLf & ex.Message, Translate.GetScreenText("Error"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					Finally
						If e.Cancel Then
							' The wizard is going to exit due to an exception. Make sure the project is closed
							Projects.CancelProjectCreation(CurrentProject)
						End If
					End Try
			End Select

		ElseIf e.PrevPage Is WizardPage_FromScale Then
			Try

				' The supported scale list names types with a " Series" suffix, so a scanned type
				' "X" matches the entry "X Series". FilterScale is Nothing when no entry matches
				' both type and version, and then no conversion is attempted below.
				Dim ScaleType As String = String.Concat(m_SelectedAsset.Asset.Type.ToString, " Series")
				Dim ScaleVersion As String = m_SelectedAsset.Asset.ProtocolVersion
				Dim FilterScale As Scale = Database_Editor.SupportedScales.Scale.Where(Function(w) w.Type = ScaleType And w.Version = ScaleVersion).FirstOrDefault

				' m_SelectedAsset is set here because Next on this page is only enabled once a
				' level 2 node has been clicked.
				If ProjectFunctions.CreateProject(Me, m_SelectedAsset, False) Then
					m_ProjectCreated = True
					e.Page.AllowBack = False
					Dim ScaleList As List(Of Database.NetworkScale) = GetNetworkScales()
					' An empty list cancels the page change, and the Finally block then cancels
					' the project creation.
					If ScaleList.Count > 0 Then
						Using Dialog As New DialogDataTransferWizard(DialogDataTransferWizard.CommunicationTypeEnum.ReceiveAutomatic, ScaleList)
							Dialog.ShowDialog(Me)
						End Using
					Else
						e.Cancel = True
					End If
				Else
					e.Cancel = True
				End If

				' If we have a scale at this point automatic conversion of the projecct will be performed for scales that 
				' are fully supported by the transfer protocol - but need to be converted to something  with a higher 
				' functionality set. 
				'
				' Managed scales such as the EC,IQ, and NCI Vision are fully supported. The IQ Plus is also fully 
				' supported *but* requires CONFIG information to configures its hardware to write a proper (high 
				' resolution) XGK file.
				'
				' Scales that are somewhat supported but need to be either converted upward such as the M3, are
				' NOT converted automatically.
				'
				If Not CurrentProject Is Nothing And Not FilterScale Is Nothing Then
					' Nothing is converted unless the matched entry is marked as conversion only.
					If FilterScale.ConversionOnly Then
						' This scale is not directly supported. Find the scale to which the project has been converted
						' *Note* we filter down *only* scales that *are* supported unlike the code in PROJECT FUNCTIONS
						Dim DestinScale As Scale = Database_Editor.SupportedScales.Scale.Where(Function(w) w.Type = ScaleType And w.Supported And Not w.ConversionOnly).FirstOrDefault
						If Not DestinScale Is Nothing Then
							' Convert the project to the new scale
							Projects.ConvertProject(CurrentProject, ScaleType, DestinScale.Version, True)
							' The project is reopened after conversion so that it is loaded again
							' from the converted data.
							CurrentProject.Open()
						End If
					End If
				End If

			Catch ex As Exception
				e.Cancel = True
				m_Logger.Error(ex)
				Dialog_Exception.ShowDialog(ex, False, False)
			Finally
				If e.Cancel Then
					' The wizard is going to exit due to an exception. Make sure the project is closed
					Projects.CancelProjectCreation(CurrentProject)
				End If
			End Try
		End If
	End Sub

	Private Sub WizardBackward(e As WizardPageChangingEventArgs)
		' For the manual and import choices the scan page was never visited, so going back returns
		' to the project choice page instead.
		If e.PrevPage Is WizardPage_ConfigureApplication Then
			Select Case RadioGroup_Project.SelectedIndex
				Case 0
					e.Page = WizardPage_Project
				Case 1
					' do nothing
				Case 2
					e.Page = WizardPage_Project
			End Select
		End If
	End Sub

	Private Sub WizardControl_FirstRun_SelectedPageChanged(ByVal sender As Object, ByVal e As WizardPageChangedEventArgs) Handles WizardControl_FirstRun.SelectedPageChanged
		If e.[Direction] = Direction.Forward Then
			If e.PrevPage Is WizardPage_Project Then
				' select the type of setup
				Select Case RadioGroup_Project.SelectedIndex
					' After a move forward from the project page with choice 0 or 2, the selected
					' page is set to the configure page.
					Case 0, 2
						WizardControl_FirstRun.SelectedPage = WizardPage_ConfigureApplication
				End Select
			End If

			If e.Page Is WizardPage_FromScale Then
				Try
					Me.Cursor = Cursors.WaitCursor
					' Every entry to the scan page clears the selection and rescans, so Next stays
					' off until a scale is picked again.
					m_SelectedAsset = Nothing
					TreeView_DetectedScales.Nodes.Clear()
					WizardPage_FromScale.AllowNext = False
					Me.Scan(False)
				Catch ex As Exception
					m_Logger.Error(ex)
					Dialog_Exception.ShowDialog(ex, False, False)
				Finally
					Me.Cursor = Cursors.Default
				End Try
			ElseIf e.Page Is WizardPage_ConfigureApplication Then
				' Settings are saved each time the configure page is reached.
				Database.MXSettings.SaveSettings()
			End If
		End If
	End Sub

#Region "Scan Stuff"
	Private Sub Scan(ByVal ScanSingleAddress As Boolean)
		Me.Cursor = Cursors.WaitCursor
		' A single address is scanned by passing the same text as both start and end. Nothing for
		' both gives a local scan.
		Dim Detector As ScaleDetector = If(ScanSingleAddress,
										   ScanWithWaitDialog(Me, TextEdit_IPAddress.Text, TextEdit_IPAddress.Text, False, False),
										   ScanWithWaitDialog(Me, Nothing, Nothing, False, False))
		LoadTreeview(TreeView_DetectedScales, Detector.getScannedScales)
		Me.Cursor = Cursors.Default
		' Unsupported scales are never added to the tree, but they are listed to the user here.
		If Detector.getInvalidScales.Count > 0 Then
			Dim SB As New StringBuilder
			Dim sWith = Translate.GetScreenText("with address")
			SB.AppendLine(Translate.GetScreenText("The following scales where found but are not supported by MXBusiness: "))
			SB.AppendLine()
			For Each InvalidScale As InvalidDetectedScale In Detector.getInvalidScales
				SB.AppendFormat("  {0} {1}", InvalidScale.ScaleType, InvalidScale.Version)
				SB.AppendFormat("  {0} {1}", sWith, InvalidScale.Address)
				SB.AppendLine()
			Next
			SB.AppendLine()
			SB.AppendLine(Translate.GetScreenText("Please contact your support representative to upgrade the scales for use with MXBusiness."))
			GalleNix.Common.ShowMessage(SB.ToString, Translate.GetScreenText("Incompatible scales"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, GetCurrentModalDialog)
		End If
	End Sub

	''' <summary>Scans for scales with a wait dialog</summary>
	Friend Shared Function ScanWithWaitDialog(ByVal parent As IWin32Window,
											  Optional ByVal startIp As String = Nothing,
											  Optional ByVal endIp As String = Nothing,
											  Optional ByVal includeUnsupported As Boolean = False,
											  Optional ByVal includeClients As Boolean = False) As ScaleDetector

		' we are going to scan
		m_Logger.Debug("Scanning for scales")

		' detect any scales available and store them in the network
		Dim Detector As New ScaleDetector
		' The scan runs on a thread pool thread and receives the dialog through Params. ShowDialog
		' blocks here until the dialog is closed, and the detector is returned only after the
		' dialog has been disposed.
		Using Dialog As New GalleNix.DialogPleaseWait(ProgressBarStyle.Blocks)

			Dim Params As New ScaleDetector.ScanParameters
			Params.WaitDialog = Dialog
			' A network scan is chosen only when an end address is given. A start address on its
			' own still gives a local scan.
			Params.DetectionType = If(endIp Is Nothing, DialogDetectScales.DetectionTypeEnum.Local, DialogDetectScales.DetectionTypeEnum.Network)
			Params.StartIP = startIp
			Params.EndIP = endIp
			Params.onlyMatchingGlobalProject = False
			Params.includeUnsupported = includeUnsupported
			Params.includeClientScales = includeClients

			' tell the user we are scanning
			Dialog.Caption = Translate.GetScreenText("Scanning...")
			Dialog.TopMost = False

			' start detecting (works asynchronously). Lambda expression that accepts a parameter.
			ThreadPool.QueueUserWorkItem(New WaitCallback(Sub(Arg) Detector.StartScanningFromFirstRunWizard(CType(Arg, ScaleDetector.ScanParameters))), Params)

			' show the wait dialog
			Dialog.ShowDialog(parent)

		End Using
		Return Detector
	End Function

	''' <summary>Loads scales into a treeview</summary>
	Friend Shared Sub LoadTreeview(ByVal tree As TreeView,
								   ByVal scannedScales As IEnumerable(Of Asset))
		tree.BeginUpdate()
		' With Sorted set, nodes appear in text order, not scan order.
		tree.Sorted = True
		tree.Nodes.Clear()
		For Each Asset In scannedScales
			AddScannedScaleToTreeview(tree, Asset, Nothing)
		Next
		tree.EndUpdate()
	End Sub

	''' <summary>Adds a scale to the tree view.</summary>
	Friend Shared Sub AddScannedScaleToTreeview(ByVal tree As TreeView,
												ByVal Asset As Asset,
												Optional ByVal networkScale As Database.NetworkScale = Nothing)

		Dim ScaleTypeString As String = ScannedAsset.GetMxBusinessScaleType(Asset.Type)

		' Create a new node
		If Not tree.Nodes.ContainsKey(ScaleTypeString) Then tree.Nodes.Add(ScaleTypeString, ScaleTypeString, INT_ASSET_TYPE_IMAGEINDEX, INT_ASSET_TYPE_IMAGEINDEX)

		' Add the node if it doesn't exist
		If Not tree.Nodes(ScaleTypeString).Nodes.ContainsKey(Asset.Port.ToString) Then tree.Nodes(ScaleTypeString).Nodes.Add(Asset.Port.ToString,
																														  Asset.Port.ToString,
																														  INT_PORT_NUMBER_IMAGEINDEX,
																														  INT_PORT_NUMBER_IMAGEINDEX)

		' ** Change in behaviour in the V-ed versions here. In the past each asset was added to the tree regardless of whether
		' or not it was already there. We now filter the nodes to look for previous assets with the same IP address and only
		' add the newest one to the tree. This ensures that each scale/port/IP is associated with a unique asset
		Dim scannedScale = New ScannedAsset(Asset) With {.Tag = networkScale}

		' Old nodes are collected first and removed afterwards, because removing nodes while
		' enumerating the same collection would break the loop. The For Each cast also assumes
		' every node at this level is a ScannedAsset.
		Dim oldNodes = New List(Of TreeNode)
		For Each oldNode As ScannedAsset In tree.Nodes(ScaleTypeString).Nodes(Asset.Port.ToString).Nodes
			If oldNode.Asset IsNot Nothing Then
				If oldNode.Asset.ActiveIPAddress = Asset.ActiveIPAddress Then
					' Record the old node for later removal
					oldNodes.Add(oldNode)
				End If
			End If
		Next
		For Each oldNode In oldNodes
			' Remove all old nodes with the same IP address as the new one
			tree.Nodes(ScaleTypeString).Nodes(Asset.Port.ToString).Nodes.Remove(oldNode)
		Next

		' Now add the new node
		tree.Nodes(ScaleTypeString).Nodes(Asset.Port.ToString).Nodes.Add(scannedScale)

		' Both parents always exist at this point, because the type and port nodes were created
		' above before the asset was added.
		scannedScale.Parent.Parent.Expand()
		scannedScale.Parent.Expand()

	End Sub

#End Region

#Region "Networking Stuff"
	Private Sub DoCommunications(ByVal sender As Object, ByRef e As Database.CommunicationsEventArgs)
		Try
			Me.Cursor = Cursors.WaitCursor
			Globals.DoCommunications(sender, e)
		Catch ex As Exception
			m_Logger.Error(ex)
			Dialog_Exception.ShowDialog(ex, False, False)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
#End Region

#Region "Networks Stuff"
	''' <summary>
	''' A conversion only scale is returned alone and is not written to the network database.
	''' Otherwise the detected scale is created in the database, and the list is replaced by
	''' everything the database query returns.
	''' </summary>
	Private Function GetNetworkScales() As List(Of Database.NetworkScale)
		Dim scales As New List(Of Database.NetworkScale)

		m_Logger.DebugFormat("User selected scale with address {0}:{1}", m_SelectedAsset.Asset.ActiveIPAddress, m_SelectedAsset.Asset.HostPort)
		scales.Add(m_SelectedAsset.Asset.GetNetworkScale)

		' if the scale is not fully supported then tell the user
		If Not m_SelectedAsset.SupportedScale Is Nothing Then
			If m_SelectedAsset.SupportedScale.ConversionOnly Then
				' The scale is not fully supported
				m_Logger.Debug("Scale is not fully supported and will not be added to the network centre")
				Return scales

			End If
		End If

		Using dialog = New DialogNetworkEditor
			AddHandler dialog.DoCommunications, AddressOf DoCommunications
			m_Logger.Debug("Creating/Updating it in the SQL DB")
			dialog.CreateDetectedScales(scales, True, 0L, True)
			dialog.ShowInvalidDetectedScaleDetails(Me)
			scales.Clear()
			scales = Database.SQLCEDatabaseFunctions.GetNetworkScales(True, False, True, False)
			RemoveHandler dialog.DoCommunications, AddressOf DoCommunications

			' set default communication settings from this scale for scale settings, network parameters and machine settings.
			If scales.Count > 0 Then
				' Only the first scale returned supplies the defaults for the scale settings,
				' network parameters and machine settings tables.
				Dim scale = scales.FirstOrDefault
				Dim table As Database.MXTable
				If Not scale Is Nothing Then
					' Scale Settings Default
					table = CurrentProject.Database.GetScaleSettingsDefaultsTable
					Database.SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(table, scale)
					' Network Parameters Defaults
					table = CurrentProject.Database.GetNetworkParametersDefaultsTable
					Database.SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(table, scale)
					' Machine Settings defaults
					table = CurrentProject.Database.GetMachineDefaultsTable
					Database.SQLCEDatabaseFunctions.SetDefaultConfigurationFromScale(table, scale)
				End If
			End If
		End Using

		Return scales
	End Function

#End Region

#Region "Language Functions"

	''' <summary>
	''' The order of these images sets the ImageList indices. Tree nodes default to index 0, port
	''' nodes use index 1 and scale type nodes use index 2, so inserting or reordering images
	''' changes the tree icons.
	''' </summary>
	Private Sub LoadImages()
		ImageList_Main.Images.Add(My.Resources.Cube)
		ImageList_Main.Images.Add(My.Resources.Target)
		ImageList_Main.Images.Add(My.Resources.Rss1)
		ImageList_Main.Images.Add(My.Resources.Target_Green)
		ImageList_Main.Images.Add(My.Resources.Target_Orange)
		ImageList_Main.Images.Add(My.Resources.Target_Red)
		ImageList_Main.Images.Add(My.Resources.BlueSpinner)
		ImageList_Main.Images.Add(My.Resources.Info)
	End Sub

	Private Sub GetScreenTexts()

		' The designer texts are the translation keys, so this must run only once, before any text
		' has been translated.
		Me.Text = Translate.GetScreenText(Me.Text)

		LabelControl_Introduction.Text = Translate.GetScreenText(LabelControl_Introduction.Text)
		WelcomeWizardPage_FirstRun.Text = Translate.GetScreenText(WelcomeWizardPage_FirstRun.Text)
		LabelControl_Complete.Text = Translate.GetScreenText(LabelControl_Complete.Text)
		CompletionWizardPage_FirstRun.Text = Translate.GetScreenText(CompletionWizardPage_FirstRun.Text)
		LabelControl_Configure.Text = Translate.GetScreenText(LabelControl_Configure.Text)
		LabelControl_Configure2.Text = Translate.GetScreenText(LabelControl_Configure2.Text)

		' translate button text
		WizardControl_FirstRun.NextText = Translate.GetScreenText(WizardControl_FirstRun.NextText)
		WizardControl_FirstRun.CancelText = Translate.GetScreenText(WizardControl_FirstRun.CancelText)
		WizardControl_FirstRun.FinishText = Translate.GetScreenText(WizardControl_FirstRun.FinishText)
		SimpleButton_Networks.Text = Translate.GetScreenText(SimpleButton_Networks.Text)
		SimpleButton_Schedules.Text = Translate.GetScreenText(SimpleButton_Schedules.Text)
		SimpleButton_Settings.Text = Translate.GetScreenText(SimpleButton_Settings.Text)

		' translate control test
		Globals.GetScreenTextsRecurse(LayoutControl_FromScale)

		For Each oPage In WizardControl_FirstRun.Pages
			' The exact type check excludes the welcome and completion pages, which are derived
			' page types and are translated one by one above.
			If oPage.GetType Is GetType(WizardPage) Then
				oPage.DescriptionText = Translate.GetScreenText(oPage.DescriptionText)
				oPage.Text = Translate.GetScreenText(oPage.Text)
			End If
		Next

		For Each oItem As DevExpress.XtraEditors.Controls.RadioGroupItem In RadioGroup_Project.Properties.Items
			oItem.Description = Translate.GetScreenText(oItem.Description)
		Next


	End Sub

#End Region

End Class
