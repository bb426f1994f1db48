Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports GalleNix
Imports log4net
Public Class DialogAbout
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DialogAbout))
    ''' <summary>
    ''' Field names of the two grid columns that hold buttons, compared in CustomRowCellEdit to
    ''' decide which column's editor to choose.
    ''' </summary>
    Private Const STR_ACTIVATE As String = "Activate"
    Private Const STR_ACTIVATE2 As String = "Activate2"
    ''' <summary>
    ''' Keys passed to the translator, so the grid shows the translated text rather than these
    ''' literals.
    ''' </summary>
    Private Const STR_NEVER As String = "Never"
    Private Const STR_EXPIRED As String = "Expired"
    Private Const STR_NA As String = "N/A"
    ''' <summary>
    ''' Looked up through Columns.Item to read a row's license type and feature code, so they must
    ''' match the names the grid's columns are registered under.
    ''' </summary>
    Private Const STR_LICENSE_TYPE As String = "LicenseType"
    Private Const STR_FEATURE_CODE As String = "FeatureCode"
    ''' <summary>
    ''' The same list instance stays bound to the grid; GetLicenses clears and refills it rather
    ''' than replacing it.
    ''' </summary>
    Private ReadOnly m_Licenses As New List(Of LicenseDetailsObject)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If (IO.File.Exists(ApplicationLocation & "\License.rtf")) Then RichEditControl_License.RtfText = IO.File.ReadAllText(ApplicationLocation & "\License.rtf")

        ' Fills the license grid and picks the splash image and version label width from the main
        ' license's feature code.
        GetLicenses()

        ' Each caption is passed back in as its own translation key, so this is meant to run once
        ' per dialog instance.
        GetScreenTexts()

        ' Appends the short instance name in parentheses to the label's designer text.
        LabelControl_DatabaseInstanceName.Text = $"{LabelControl_DatabaseInstanceName.Text} ({IniFile.GetShortInstanceName})"

        LabelControl_CopyRight.Text = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly().Location).LegalCopyright

    End Sub

    ''' <summary>
    ''' Component versions are filled here rather than in the constructor, so the list is built each
    ''' time the form loads.
    ''' </summary>
    Private Sub DialogAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set start opacity of window
        If Database.MXSettings.Gen_Fade Then
            ' Starts fully transparent so the FadeIn in the Shown handler can bring it up from 0.
            Opacity = 0
        Else
            Opacity = 255
        End If

        LabelControl_Version.Text = Application.ProductVersion

        ' Any failure while reading a component file is caught inside and reported, so Load itself
        ' carries on.
        GetComponentVersions()
    End Sub

    Private Sub DialogAbout_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Fade window
        If Database.MXSettings.Gen_Fade Then WindowControl.FadeIn(Handle, 0, 255)

        ' Selects the first entry, which GetComponentVersions adds first (the first referenced
        ' assembly), so the list shows a selection from the start.
        ImageListBoxControl_Components.SelectedIndex = 0

        ' Puts keyboard focus on the license grid after the window is shown.
        GridView_Licenes.Focus()
    End Sub

    ''' <summary>
    ''' Opens a text viewer only for entries whose Tag holds a path to an existing file; entries
    ''' built with the four-argument constructor in GetComponentVersions carry that path.
    ''' </summary>
    Private Sub ImageListBoxControl_Components_DoubleClick(sender As Object, e As EventArgs) Handles ImageListBoxControl_Components.DoubleClick
        Try
            ' With no selection the cast gives Nothing, which the next check rejects.
            Dim l_Item As ImageListBoxItem = CType(ImageListBoxControl_Components.SelectedItem, ImageListBoxItem)
            If (l_Item IsNot Nothing) AndAlso (l_Item.Tag IsNot Nothing) AndAlso IO.File.Exists(CStr(l_Item.Tag)) Then
                Using l_DialogLogViewer As New DialogLogViewer
                    l_DialogLogViewer.WordWrap = True
                    ' The file is read in full and shown with word wrap, always under the
                    ' translated "License Agreement" title.
                    l_DialogLogViewer.ShowDialog(Me, IO.File.ReadAllText(CStr(l_Item.Tag)), Localisation.Translate.GetScreenText("License Agreement"))
                End Using
            End If
        Catch ex As Exception
            ' Errors here are both logged and shown to the user, unlike the license button
            ' handlers, which only log.
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Only fades the window out when fading is enabled; nothing else happens in this handler.
    ''' </summary>
    Private Sub SimpleButton_Ok_Click(sender As Object, e As EventArgs) Handles SimpleButton_Ok.Click
        ' Fade Window
        If Database.MXSettings.Gen_Fade Then WindowControl.FadeOut(Handle, 0, 255)
    End Sub

    ''' <summary>
    ''' Runs for every cell painted; it reads the row's type and feature code by list source index
    ''' and rewrites the text of three columns only, leaving others unchanged.
    ''' </summary>
    Private Sub GridView_Licenes_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView_Licenes.CustomColumnDisplayText
        Dim l_GridView As ColumnView = DirectCast(sender, ColumnView)
        ' The cell holds an integer that is converted to the enum before comparison.
        Dim l_LicenseType As LicenseTypeEnum = CType(l_GridView.GetRowCellValue(e.ListSourceRowIndex, l_GridView.Columns.Item(STR_LICENSE_TYPE)), Integer)
        Dim l_FeatureCode As String = CStr(l_GridView.GetRowCellValue(e.ListSourceRowIndex, l_GridView.Columns.Item(STR_FEATURE_CODE)))

        If e.Column Is GridColumn_CapacityCount Then
            If License.IsCapacity(l_FeatureCode) Then
                ' For capacity features shows current scale count over licensed capacity, e.g. 3
                ' scales and a value of 10 display as "3/10".
                e.DisplayText = $"{Database.SQLCEDatabaseFunctions.GetScaleCount()}/{e.Value}"
            Else
                e.DisplayText = Localisation.Translate.GetScreenText(STR_NA)
            End If
        ElseIf e.Column Is GridColumn_TimeLeft Then
            ' A Full license never runs out, so its time left shows the translated "Never" instead
            ' of the stored value.
            If l_LicenseType = LicenseTypeEnum.Full Then
                e.DisplayText = Localisation.Translate.GetScreenText(STR_NEVER)
            ElseIf l_LicenseType = LicenseTypeEnum.Expired Or
                   (l_LicenseType = LicenseTypeEnum.Evaluation And l_FeatureCode = "43") Then
                ' An expired license, or an evaluation one with feature code 43, shows "Expired";
                ' every other case falls through to the raw value.
                e.DisplayText = Localisation.Translate.GetScreenText(STR_EXPIRED)
            Else
                e.DisplayText = CStr(e.Value)
            End If
        ElseIf e.Column Is GridColumn_Name Then
            ' The stored name is used as a translation key.
            e.DisplayText = Localisation.Translate.GetScreenText(CStr(e.Value))
        End If
    End Sub

    ''' <summary>
    ''' Chooses the editor per cell, which sets which button (if any) appears in the two button
    ''' columns of each row.
    ''' </summary>
    Private Sub GridView_Licenes_CustomRowCellEdit(sender As Object, e As CustomRowCellEditEventArgs) Handles GridView_Licenes.CustomRowCellEdit
        If (e.Column.FieldName = STR_ACTIVATE) Then
            Dim l_GridView As ColumnView = DirectCast(sender, ColumnView)
            Dim l_LicenseType As LicenseTypeEnum = CType(l_GridView.GetRowCellValue(e.RowHandle, l_GridView.Columns.Item(STR_LICENSE_TYPE)), Integer)
            Dim l_FeatureCode As String = CStr(l_GridView.GetRowCellValue(e.RowHandle, l_GridView.Columns.Item(STR_FEATURE_CODE)))

            ' Non-Full rows get Activate; Full rows get Upgrade for feature codes 41 and 46 and
            ' the inert Activated button for any other code.
            If (l_LicenseType = LicenseTypeEnum.Full) Then
                Dim l_UserLevel As String = CStr(AppDomain.CurrentDomain.GetData("userId"))
                If l_FeatureCode = "41" Or l_FeatureCode = "46" Then
                    ' Show upgrade button
                    e.RepositoryItem = RepositoryItemButtonEdit_Upgrade

                Else
                    ' Or license is activated, display Activated button
                    e.RepositoryItem = RepositoryItemButtonEdit_Activated
                End If
            Else
                ' License is not activated, display Activate button
                e.RepositoryItem = RepositoryItemButtonEdit_Activate
            End If

        ElseIf (e.Column.FieldName = STR_ACTIVATE2) Then
            Dim l_GridView As ColumnView = DirectCast(sender, ColumnView)
            Dim l_LicenseType As LicenseTypeEnum = CType(l_GridView.GetRowCellValue(e.RowHandle, l_GridView.Columns.Item(STR_LICENSE_TYPE)), Integer)
            Dim l_FeatureCode As String = CStr(l_GridView.GetRowCellValue(e.RowHandle, l_GridView.Columns.Item(STR_FEATURE_CODE)))

            ' Add Capacity appears only when the license is Full, the feature is a capacity one
            ' and the AppDomain value "userId" equals "manager"; all other rows get Nothing, so no
            ' button editor is set.
            If (l_LicenseType = LicenseTypeEnum.Full) Then
                Dim l_UserLevel As String = CStr(AppDomain.CurrentDomain.GetData("userId"))
                If License.IsCapacity(l_FeatureCode) And l_UserLevel = "manager" Then
                    e.RepositoryItem = RepositoryItemButtonEdit_AddCapacity
                Else
                    ' No button
                    e.RepositoryItem = Nothing
                End If
            Else
                ' No button
                e.RepositoryItem = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Activates the license of the grid's focused row; errors are logged only and the cursor is
    ''' restored in Finally either way.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit_Activate_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit_Activate.ButtonClick
        Try
            ' Set new cursor
            Cursor = Cursors.WaitCursor

            ' DirectCast works because the grid is bound to a List of LicenseDetailsObject.
            Dim l_License As LicenseDetailsObject = DirectCast(GridView_Licenes.GetFocusedRow, LicenseDetailsObject)
            If l_License IsNot Nothing Then
                LicenseComponent(l_License.FeatureCode, l_License.Name, Mode.Activate)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            ' Set normal cursor
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Activate, but in Upgrade mode, which ignores the row's feature code inside
    ''' LicenseComponent.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit_Upgrade_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit_Upgrade.ButtonClick
        Try
            ' Set new cursor
            Cursor = Cursors.WaitCursor

            Dim l_License As LicenseDetailsObject = DirectCast(GridView_Licenes.GetFocusedRow, LicenseDetailsObject)
            If l_License IsNot Nothing Then
                LicenseComponent(l_License.FeatureCode, l_License.Name, Mode.Upgrade)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            ' Set normal cursor
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same flow again, with AddCapacity mode, which LicenseComponent handles exactly like
    ''' Activate.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit_AddCapacity_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit_AddCapacity.ButtonClick
        Try
            ' Set new cursor
            Cursor = Cursors.WaitCursor

            Dim l_License As LicenseDetailsObject = DirectCast(GridView_Licenes.GetFocusedRow, LicenseDetailsObject)
            If l_License IsNot Nothing Then
                LicenseComponent(l_License.FeatureCode, l_License.Name, Mode.AddCapacity)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        Finally
            ' Set normal cursor
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selects the branch taken in LicenseComponent.
    ''' </summary>
    Private Enum Mode
        Upgrade
        Activate
        AddCapacity
    End Enum

    ''' <summary>
    ''' Runs the wizard synchronously, then reads the license again to judge whether anything
    ''' changed; ProductName is only used as the message box title.
    ''' </summary>
    Private Sub LicenseComponent(FeatureCode As String, ProductName As String, Mode As Mode)
        Try
            If Mode = Mode.Activate OrElse Mode = Mode.AddCapacity Then
                ' Activate and AddCapacity run the wizard for the row's own feature code, which is
                ' also parsed with CInt, so it must be numeric.
                License.StartLicenseActivationWizard(FeatureCode, Application.ProductVersion)

                ' Get new license
                Dim l_NewLicense As LicenseDetailsObject = License.CheckLicense2(False, CInt(FeatureCode), Application.ProductVersion, False)

                ' Check the new license
                If l_NewLicense.LicenseType = LicenseTypeEnum.Full AndAlso
                   l_NewLicense.CapacityCount <> GlobalLicenseDetails.CapacityCount Then
                    ' Update the locking details file
                    If (l_NewLicense.FeatureCode = "47") OrElse
                       (l_NewLicense.FeatureCode = "41") OrElse
                       (l_NewLicense.FeatureCode = "46") Then
                        ' Success needs a Full license whose capacity differs from the global one;
                        ' e.g. a Full result with the same capacity of 5 reports no change. Only
                        ' codes 47, 41 and 46 are written back.
                        GlobalLicenseDetails.Update(l_NewLicense)
                    End If

                    ' Display message
                    ABMessageBox.Show("Congratulations the software is now fully licensed", ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    ' Display message
                    ABMessageBox.Show("No change in license detected", ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            ElseIf Mode = Mode.Upgrade Then
                ' Upgrade always targets feature code 47, whatever the clicked row's code was, and
                ' any Full result counts as success and is written back.
                License.StartLicenseActivationWizard("47", Application.ProductVersion)

                ' Get new license
                Dim l_NewLicense As LicenseDetailsObject = License.CheckLicense2(False, CInt("47"), Application.ProductVersion, False)

                ' Check the new license
                If l_NewLicense.LicenseType = LicenseTypeEnum.Full Then
                    ' Update the locking details file
                    GlobalLicenseDetails.Update(l_NewLicense)

                    ' Display message
                    ABMessageBox.Show("Congratulations the software is now fully licensed", ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    ' Display message
                    ABMessageBox.Show("No change in license detected", ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged without a message; the Finally block still rebinds the grid so it
            ' reflects whatever state the wizard left.
            m_Logger.Error(ex)
        Finally
            ' Refresh licenses
            GetLicenses()
        End Try
    End Sub

    ''' <summary>
    ''' Lists referenced assemblies first, then a fixed set of files under ApplicationLocation. All
    ''' entries share one Try, so a missing file stops every later entry and shows the exception
    ''' dialog.
    ''' </summary>
    Private Sub GetComponentVersions()
        Try
            ' Get .Net components
            Dim l_Assembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
            ' These are the references recorded in the assembly metadata, with their reference
            ' versions.
            Dim l_ReferenceNames() As Reflection.AssemblyName = l_Assembly.GetReferencedAssemblies()
            For Each l_Name As Reflection.AssemblyName In l_ReferenceNames
                ' Image index 0 is used for every entry; these items carry no Tag, so
                ' double-clicking them does nothing.
                ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Name.Name} - {l_Name.Version.ToString}", 0))
            Next

            ' Add Gardevan Telbevio Utilities.Controls
            Dim l_Info As FileVersionInfo = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\DormeTo.Utilities.Controls.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add Gardevan Telbevio Utilities
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\DormeTo.Utilities.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add Language
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\DormeTo.Utilities.Language.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add spexecv8
            ' On Linux the licence library is the shared object libspexecv8.so.
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & If(IO.File.Exists(ApplicationLocation & "\spexecv8.dll"), "\spexecv8.dll", "\libspexecv8.so"))
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add MXAPI
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\Drivers\MXAPI\mx-api.exe")
            ' The last argument becomes the item's Tag, which the double-click handler opens as a
            ' license text.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion} (Double click to view license)", "", 0, ApplicationLocation & "\MXAPI License.txt"))

            ' Add MXRemoteControl
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\Drivers\Remote Control\RCDIDriver.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            ' Add MXRemoteControlDrivers
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\DalsaRia.dll")
            ' Each driver file is looked up separately, so one missing driver ends the list here.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\DalsaRia.exe")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\XDalsaRia.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\XT_RCDriver.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\VNC\tvnviewer.exe")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\drivers\Remote Control\Remote Control Drivers\MX050UTL.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add Gardevan Telbevio Text Editor
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\Text Editor.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add Main Zint Library
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\zint2.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))
            ' Add libpng3
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\libpng3.dll")
            ' Carries the libpng license path as its Tag for the double-click viewer.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion} (Double click to view license)", "", 0, ApplicationLocation & "\Libpng License.txt"))

            ' Add zlib1
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\zlib1.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add TagLib#
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\taglib-sharp.dll")
            ' Carries the TagLib license path as its Tag.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion} (Double click to view license)", "", 0, ApplicationLocation & "\TagLib License.txt"))

            ' Add MessageConvertor
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\MessageConvertor.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Add wxWidgets
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\wxmsw28u_gcc_custom.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            'FFMPEG
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem("FFmpeg: The FFmpeg library forms part of this software, that library is subject to the following copyright notice (double click to view)", "", 0, ApplicationLocation & "\FFmpeg License.txt"))

            'Sql Parser
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\SqlParser.dll")
            ' Tag points to SqlParser.txt, shown on double-click.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion} (Double click to view license)", "", 0, ApplicationLocation & "\SqlParser.txt"))

            ' ICSharpCode Text Editor
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\ICSharpCode.TextEditor.dll")
            ' Tag points to the text editor's license file.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion} (Double click to view license)", "", 0, ApplicationLocation & "\ICSharpCode.TextEditor.txt"))

            ' Add lac
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\lac.dll")
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

            ' Scheduler
            l_Info = FileVersionInfo.GetVersionInfo(ApplicationLocation & "\MXScheduler.exe")
            ' Last entry; anything added after it would also be skipped if an earlier file is
            ' missing.
            ImageListBoxControl_Components.Items.Add(New ImageListBoxItem($"{l_Info.InternalName} - {l_Info.FileVersion}", 0))

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the row list: the main license is always first, the feature 42 license is always
    ''' added, and the feature 43 license only when it is Full.
    ''' </summary>
    Private Sub GetLicenses()
        ' Get software license
        m_Licenses.Clear()
        ' The main feature code comes from GlobalLicenseDetails and must parse as an integer.
        m_Licenses.Add(License.CheckLicense2(False, CInt(GlobalLicenseDetails.FeatureCode), Application.ProductVersion, False))
        ' Codes 41 and 46 share one splash and a fixed label width of 574; code 47 uses another
        ' and matches the label to the picture width; any other code keeps the designer image.
        If (GlobalLicenseDetails.FeatureCode = "41") OrElse (GlobalLicenseDetails.FeatureCode = "46") Then
            PictureEdit_Main.Image = My.Resources.ZALVIRIO_Splash
            LabelControl_Version.Width = 574
        ElseIf GlobalLicenseDetails.FeatureCode = "47" Then
            PictureEdit_Main.Image = My.Resources.ZALVIRIOPro_Splash
            LabelControl_Version.Width = PictureEdit_Main.Width
        End If

        ' Get remote control license
        m_Licenses.Add(License.CheckLicense2(False, CInt("42"), "", False))

        ' Get standplay license
        Dim l_License = License.CheckLicense2(False, CInt("43"), "", False)
        ' A non-Full result for this feature is left out, so no row appears for it.
        If l_License.LicenseType = LicenseTypeEnum.Full Then
            m_Licenses.Add(l_License)
        End If

        ' Add software license
        GridControl_Licenses.DataSource = Nothing
        ' Clearing DataSource first makes the grid re-read the same list instance, since a plain
        ' List raises no change notifications.
        GridControl_Licenses.DataSource = m_Licenses
        GridControl_Licenses.Refresh()

    End Sub

    ''' <summary>
    ''' Translates captions in place, using each current caption as its key.
    ''' </summary>
    Private Sub GetScreenTexts()
        Text = Localisation.Translate.GetScreenText(Text)
        XtraTabPage1_Componenets.Text = Localisation.Translate.GetScreenText(XtraTabPage1_Componenets.Text)
        XtraTabPage2_License.Text = Localisation.Translate.GetScreenText(XtraTabPage2_License.Text)
        SimpleButton_Ok.Text = Localisation.Translate.GetScreenText(SimpleButton_Ok.Text)

        ' Grid Column Captions
        Dim l_Column As DevExpress.XtraGrid.Columns.GridColumn
        ' Columns whose caption is a single space are left as they are; every other caption is
        ' translated.
        For Each l_Column In GridView_Licenes.Columns
            If l_Column.Caption <> " " Then
                l_Column.Caption = Localisation.Translate.GetScreenText(l_Column.Caption)
            End If
        Next

        ' Repository item button texts
        RepositoryItemButtonEdit_Activate.Buttons(0).Caption = Localisation.Translate.GetScreenText(RepositoryItemButtonEdit_Activate.Buttons(0).Caption)
        RepositoryItemButtonEdit_Activated.Buttons(0).Caption = Localisation.Translate.GetScreenText(RepositoryItemButtonEdit_Activated.Buttons(0).Caption)
        RepositoryItemButtonEdit_Upgrade.Buttons(0).Caption = Localisation.Translate.GetScreenText(RepositoryItemButtonEdit_Upgrade.Buttons(0).Caption)
    End Sub

End Class
