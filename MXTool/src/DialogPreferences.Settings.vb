' Moves preference values between the shared MXSettings store and this dialog's editors.
' GetSettings refreshes MXSettings from the database and copies each value into its editor. It
' also fills the country and allergen-field lists, builds the fonts grid and hides the trial
' option. SaveSettings reverses the copy, then persists through MXSettings.SaveSettings,
' Allergens.SaveAllergens, the fonts file and My.Settings. m_Countries and the country combo share
' index positions, and SaveAdditionalFonts reads back the list that SetupFontsGrid bound, so the
' grid must be set up before saving.
Imports System.IO
Imports MXTool.Database.Allergens
Imports DevExpress.XtraGrid.Columns

Partial Public Class DialogPreferences
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Get Settings "

    ''' <summary>
    ''' Loads every editor from freshly refreshed settings. Change handlers are attached in the
    ''' Finally block so that filling the editors does not fire them.
    ''' </summary>
    Private Sub GetSettings()

        Try

            ' Detached so that setting the driver logging index below does not run its change
            ' handler during loading.
            RemoveHandler ComboBoxEdit_DriverLogging.EditValueChanged, AddressOf ComboBoxEdit_DriverLogging_EditValueChanged

            ' Get settings from DB
            MXSettings.RefreshSettings()

            ' General Tab
            CheckEdit_Fade.EditValue = MXSettings.Gen_Fade
            CheckEdit_AllowCustom.EditValue = MXSettings.App_AllowDatabaseCustomisations
            CheckEdit_LoadDefaults.EditValue = MXSettings.App_LoadDefaultDataWhenConverting
            CheckEdit_MXBProTrial.EditValue = My.Settings.App_AllowMXBProTrial
            ' The stored level is used directly as the item index, so the combo items must be in
            ' level order.
            ComboBoxEdit_LoggingLevel.SelectedIndex = MXSettings.App_LoggingLevel

            CheckEdit_IsPeer.EditValue = MXSettings.App_IsPeer
            CheckEdit_MultiScaleMode.EditValue = MXSettings.App_MultiScaleMode

            ' Advanced Tab
            SpinEdit_SQLCommandTimeOut.EditValue = MXSettings.App_SQLCommandTimeout
            ComboBoxEdit_UILanguage.EditValue = MXSettings.Int_Language_UI
            ButtonEdit_BackupLocation.EditValue = MXSettings.App_BackupLocation
            ButtonEdit_AutoBackupLocation.EditValue = MXSettings.App_AutoBackupLocation

            ' Summary Tab
            CheckEdit_AlwaysPromptForPath.EditValue = MXSettings.App_AlwaysAskForArchiveLocation
            ButtonEdit_TotalsArchiveLocation.EditValue = MXSettings.App_DefaultArchiveLocation
            TextEdit_LastArchiveDate.EditValue = MXSettings.App_LastTotalsArchiveDate

            ' Comms Tab
            ComboBoxEdit_DriverLogging.SelectedIndex = Array.IndexOf(MXSettings.DriverLoggingLevels, MXSettings.Comms_DriverLoggingLevel)
            ' Index 0 means debug off and 1 means on. SaveSettings treats any index other than 0
            ' as on.
            ComboBoxEdit_DriverDebug.SelectedIndex = If(MXSettings.Comms_DriverDebugEnabled, 1, 0)
            TextEdit_RetryAttempts.EditValue = MXSettings.Comms_RetryAttempts
            SpinEdit_StartPort.EditValue = MXSettings.Comms_PortNumberStart
            SpinEdit_EndPort.EditValue = MXSettings.Comms_PortNumberEnd
            SpinEdit_DriverStartUpDelay.EditValue = MXSettings.Comms_DriverStartupDelay
            SpinEdit_MaxParalellInstances.EditValue = MXSettings.Comms_MaxParalellInstances
            CheckEdit_ContOnError.EditValue = MXSettings.Comms_ContinueOnError
            CheckEdit_EnableTotals.EditValue = MXSettings.Comms_EnableTotalsCollection
            CheckEdit_Overwrite.EditValue = MXSettings.Comms_OverwriteScaleData
            CheckEdit_SendOnlyAssignedDept.EditValue = MXSettings.Comms_SendOnlyAssignedDept
            CheckEdit_AutoDeleteCompletedJobs.EditValue = MXSettings.Comms_AutoDeleteCompleteJobs
            SpinEdit_MXAPIReadTimeOutMultiplier.EditValue = MXSettings.Comms_MXAPIReadTimeOutMultiplier
            ' The mapping is inverted here: index 0 means cash-up at the scale, so True maps to 0
            ' and False to 1. SaveSettings applies the same mapping back.
            ComboBoxEdit_SystemCashUp.SelectedIndex = If(MXSettings.Comms_CashUpAtScale, 0, 1)

            ' Email Tab
            ComboBoxEdit_EmailType.EditValue = MXSettings.Email_Type
            TextEdit_SMTPEmailAddress.EditValue = MXSettings.Email_Address
            TextEdit_SMTPClient.EditValue = MXSettings.Email_SMTPClient
            TextEdit_SMTPPort.EditValue = MXSettings.Email_Port
            CheckEdit_Authenticate.EditValue = MXSettings.Email_Authenticate
            TextEdit_UserName.EditValue = MXSettings.Email_Username
            TextEdit_Password.EditValue = MXSettings.Email_Password
            CheckEdit_SSL.EditValue = MXSettings.Email_SSL

            ' These fill m_Countries and the allergen-field list that SaveSettings reads from.
            LoadCountries()
            LoadAllergenField()

            SetupFontsGrid()
            HideEditors()

        Finally

            ' This runs even if a loading step throws, so the handlers are attached in either
            ' case.
            AddHandler ComboBoxEdit_DriverLogging.EditValueChanged, AddressOf ComboBoxEdit_DriverLogging_EditValueChanged
            AddHandler CheckEdit_MultiScaleMode.CheckedChanged, AddressOf CheckEdit_MultiScaleMode_CheckedChanged

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Copies editor values back into MXSettings and saves them. It then saves allergens,
    ''' additional fonts and the trial flag, and re-registers peer status only if that status
    ''' changed.
    ''' </summary>
    Private Sub SaveSettings()

        ' Save Settings into MXSettings object

        ' General
        MXSettings.Gen_Fade = CheckEdit_Fade.EditValue
        MXSettings.App_AllowDatabaseCustomisations = CheckEdit_AllowCustom.EditValue
        MXSettings.App_LoadDefaultDataWhenConverting = CheckEdit_LoadDefaults.EditValue
        MXSettings.App_LoggingLevel = ComboBoxEdit_LoggingLevel.SelectedIndex

        ' WasPeer becomes True whenever the checkbox differs from the stored value, in either
        ' direction. For example, stored False with the box ticked gives True, and SetPeerStatus
        ' then registers as a peer.
        Dim WasPeer As Boolean
        If Not MXSettings.App_IsPeer = CheckEdit_IsPeer.EditValue Then
            WasPeer = True
        End If
        ' Assigned only after the comparison above, which needs the old stored value.
        MXSettings.App_IsPeer = CheckEdit_IsPeer.EditValue
        MXSettings.App_MultiScaleMode = CheckEdit_MultiScaleMode.EditValue

        ' Advanced
        MXSettings.Int_Language_UI = ComboBoxEdit_UILanguage.EditValue
        MXSettings.App_BackupLocation = ButtonEdit_BackupLocation.EditValue
        MXSettings.App_AutoBackupLocation = ButtonEdit_AutoBackupLocation.EditValue

        ' Summary Tab
        MXSettings.App_AlwaysAskForArchiveLocation = CheckEdit_AlwaysPromptForPath.EditValue
        MXSettings.App_DefaultArchiveLocation = ButtonEdit_TotalsArchiveLocation.EditValue
        MXSettings.App_LastTotalsArchiveDate = TextEdit_LastArchiveDate.EditValue

        ' Database Tab
        MXSettings.App_SQLCommandTimeout = SpinEdit_SQLCommandTimeOut.EditValue

        ' Comms
        MXSettings.Comms_DriverLoggingLevel = MXSettings.DriverLoggingLevels(ComboBoxEdit_DriverLogging.SelectedIndex)
        ' Any index other than 0 counts as enabled.
        MXSettings.Comms_DriverDebugEnabled = If(ComboBoxEdit_DriverDebug.SelectedIndex = 0, False, True)
        MXSettings.Comms_RetryAttempts = TextEdit_RetryAttempts.EditValue
        MXSettings.Comms_PortNumberStart = SpinEdit_StartPort.EditValue
        MXSettings.Comms_PortNumberEnd = SpinEdit_EndPort.EditValue
        MXSettings.Comms_DriverStartupDelay = SpinEdit_DriverStartUpDelay.EditValue
        MXSettings.Comms_MaxParalellInstances = SpinEdit_MaxParalellInstances.EditValue
        MXSettings.Comms_ContinueOnError = CheckEdit_ContOnError.EditValue
        MXSettings.Comms_EnableTotalsCollection = CheckEdit_EnableTotals.EditValue
        MXSettings.Comms_OverwriteScaleData = CheckEdit_Overwrite.EditValue
        MXSettings.Comms_SendOnlyAssignedDept = CheckEdit_SendOnlyAssignedDept.EditValue
        MXSettings.Comms_AutoDeleteCompleteJobs = CheckEdit_AutoDeleteCompletedJobs.EditValue
        MXSettings.Comms_MXAPIReadTimeOutMultiplier = SpinEdit_MXAPIReadTimeOutMultiplier.EditValue
        ' Index 0 is cash-up at the scale, which matches the inverted mapping in GetSettings.
        MXSettings.Comms_CashUpAtScale = If(ComboBoxEdit_SystemCashUp.SelectedIndex = 0, True, False)

        ' Email
        MXSettings.Email_Type = ComboBoxEdit_EmailType.EditValue
        MXSettings.Email_Address = TextEdit_SMTPEmailAddress.EditValue
        MXSettings.Email_SMTPClient = TextEdit_SMTPClient.EditValue
        MXSettings.Email_Port = TextEdit_SMTPPort.EditValue
        MXSettings.Email_Authenticate = CheckEdit_Authenticate.EditValue
        MXSettings.Email_Username = TextEdit_UserName.EditValue
        MXSettings.Email_Password = TextEdit_Password.EditValue
        MXSettings.Email_SSL = CheckEdit_SSL.EditValue

        ' LoadCountries filled m_Countries and the combo in the same order, so the combo index
        ' selects the matching folder name rather than the translated display text.
        MXSettings.Project_Country = m_Countries(ComboBoxEdit_Country.SelectedIndex)
        MXSettings.Comms_AllergenList = ComboBoxEdit_AllergenField.EditValue

        ' Save it
        MXSettings.SaveSettings()

        ' Saves the edited list together with the pending deletions collected in
        ' m_DeletedAllergens.
        Allergens.SaveAllergens(m_Allergens, m_DeletedAllergens)

        SaveAdditionalFonts()

        ' Runs after MXSettings.SaveSettings, because SetPeerStatus reads the newly assigned
        ' App_IsPeer.
        If WasPeer Then
            SetPeerStatus()
        End If

        ' The trial flag lives in the application's user settings, not in MXSettings, so it needs
        ' its own save.
        My.Settings.App_AllowMXBProTrial = CBool(CheckEdit_MXBProTrial.EditValue)
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Registers or unregisters this machine according to the current App_IsPeer value.
    ''' </summary>
    Private Shared Sub SetPeerStatus()
        If MXSettings.App_IsPeer Then
            PeerManagement.RegisterAsPeer(True)
        Else
            PeerManagement.UnRegisterAsPeer()
        End If
    End Sub

    ' COUNTRY ( REGION )
    Private Sub LoadCountries()
        ' Each subfolder of DefaultDataLocation is treated as a country, sorted by path and
        ' therefore alphabetically by name, with the "Default" folder skipped.
        Dim CountryFolders As New List(Of String)(IO.Directory.EnumerateDirectories(DefaultDataLocation))
        CountryFolders.Sort()
        For Each Folder In CountryFolders
            Dim Country = New IO.DirectoryInfo(Folder).Name
            If Country <> "Default" Then
                m_Countries.Add(Country)
                ' The combo shows translated text, while m_Countries keeps the raw folder name at
                ' the same index.
                ComboBoxEdit_Country.Properties.Items.Add(Translate.GetScreenText(Country))
            End If
        Next
        ' MXSettings chooses which index to select from the folder names.
        ComboBoxEdit_Country.SelectedIndex = MXSettings.SelectDefaultCountryIndex(m_Countries)
    End Sub

    'List of the allergen fields in the database
    Private Sub LoadAllergenField()
        ' Only add the active ones
        Dim DB = CurrentProject.Database
        ' Probes GPTA1, GPTA2 and so on until a column has an empty long name. For example, if
        ' GPTA1 to GPTA3 have long names and GPTA4 does not, three items are added. A gap stops
        ' the scan, even if later columns have names.
        Dim Table = DB.GetProductTable()
        Dim I = 1
        Do While True
            Dim FieldName = "GPTA" & I
            Dim longName = Table.GetColumnLongName(FieldName)
            If longName = "" Then
                Exit Do
            Else
                ComboBoxEdit_AllergenField.Properties.Items.Add(FieldName)
            End If
            I += 1
        Loop
        ' Keeps the stored field if it is listed, otherwise falls back to the first item, and
        ' leaves the combo unselected when the list is empty.
        If ComboBoxEdit_AllergenField.Properties.Items.Contains(MXSettings.Comms_AllergenList) Then
            ComboBoxEdit_AllergenField.EditValue = MXSettings.Comms_AllergenList
        Else
            If ComboBoxEdit_AllergenField.Properties.Items.Count > 0 Then
                ComboBoxEdit_AllergenField.SelectedIndex = 0
            End If
        End If
    End Sub

    ' Show the allergens and their translations.
    Private Sub SetupAllergensGrid()
        ' Reloads the allergens in the selected UI language and drops any whose name matches a
        ' pending deletion, so removed rows stay hidden until saved. The columns are cleared so
        ' the grid rebuilds them from the newly bound list. The column lookups below depend on
        ' that.
        With GridView_Allergens
            .BeginDataUpdate()
            .Columns.Clear()
            m_Allergens = Allergens.GetAllergensList(ComboBoxEdit_UILanguage.EditValue)

            ' Remove all deleted allergens from the main list
            For Each D In m_DeletedAllergens
                ' Copied to a local so the query compares against this deletion's name.
                Dim DelName = D.Name
                Dim Found = (From A In m_Allergens
                             Where A.Name = DelName).FirstOrDefault
                If Found IsNot Nothing Then
                    m_Allergens.Remove(Found)
                End If
            Next

            GridControl_Allergens.DataSource = m_Allergens

            Dim GC_Name = (From Column As GridColumn In .Columns
                           Where Column.FieldName = STR_NAME).FirstOrDefault
            Dim GC_ReadOnly = (From Column As GridColumn In .Columns
                               Where Column.FieldName = STR_READONLY).FirstOrDefault
            Dim GC_Enabled = (From Column As GridColumn In .Columns
                              Where Column.FieldName = STR_ENGLISH_NAME).FirstOrDefault
            ' The English-name column is hidden, so only the translated name shows.
            GC_Enabled.Visible = False
            With GC_ReadOnly
                .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                .ColumnEdit = RepositoryItemCheckEdit_ReadOnly
                .Width = 100
                .MinWidth = 100
                .MaxWidth = 100
                ' The read-only flag is fixed at 100 pixels wide and cannot be edited in the grid.
                .OptionsColumn.AllowEdit = False
            End With

            ' Captions are translated using the field name as the key.
            For Each Column As GridColumn In .Columns
                Column.Caption = Translate.GetScreenText(Column.FieldName)
            Next

            ' Sorts ascending by the read-only flag first, then descending by name within it.
            GC_ReadOnly.SortIndex = 0
            GC_ReadOnly.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending

            GC_Name.SortIndex = 1
            GC_Name.SortOrder = DevExpress.Data.ColumnSortOrder.Descending

            ' Rows are grouped by the read-only flag.
            GC_ReadOnly.GroupIndex = 1

            ' Paired with BeginDataUpdate above, so the grid redraws once after all column
            ' changes.
            .EndDataUpdate()
        End With
    End Sub

    Private Sub HideEditors()
        ' The trial checkbox stays visible only when the license check reports a trial license.
        Dim LI = License.CheckLicense2(False, "47", Application.ProductVersion, False) ' Set in MasterServer
        If LI.LicenseType <> LicenseTypeEnum.Trial Then
            LayoutControlItem_MXBProTrial.HideToCustomization()
        End If
    End Sub

    ''' <summary>
    ''' Translates the layout items recursively and every bar item not tagged "-". It also
    ''' translates the three dialog buttons, each using its current text as the lookup key.
    ''' </summary>
    Private Sub GetScreenTexts()

        GetScreenTextsRecurse(LayoutControl_Buttons)

        For Each B As DevExpress.XtraBars.BarItem In BarManager_Preferences.Items
            ' Items tagged "-" keep their caption and hint untranslated.
            If CStr(B.Tag) <> "-" Then
                B.Caption = Translate.GetScreenText(B.Caption)
                B.Hint = Translate.GetScreenText(B.Hint)
            End If
        Next

        SimpleButton_Save.Text = Translate.GetScreenText(SimpleButton_Save.Text)
        SimpleButton_Cancel.Text = Translate.GetScreenText(SimpleButton_Cancel.Text)
        SimpleButton_SetToDefault.Text = Translate.GetScreenText(SimpleButton_SetToDefault.Text)

    End Sub

    ''' <summary>
    ''' One row of the fonts grid. Name is shown read-only and Enabled is the editable checkbox.
    ''' </summary>
    Public Class AdditionalFont
        Public Property Name As String
        Public Property Enabled As Boolean
        Public Sub New(Name As String)
            Me.Name = Name
        End Sub
    End Class

    Private Sub SetupFontsGrid()
        ' The fonts tab applies only to an "XM SERIES" database with version number 5030000 or
        ' higher. Otherwise the tab is hidden, and SaveAdditionalFonts uses the same test so that
        ' it writes nothing.
        If CurrentProject.Database.ScaleType = "XM SERIES" And CurrentProject.Database.VersionNumber >= 5030000 Then

            ' Installed families with these exact names are never offered in the grid.
            Dim ExcludedFonts As New HashSet(Of String)
            ExcludedFonts.Add("Amatic SC")
            ExcludedFonts.Add("Arial")
            ExcludedFonts.Add("Carlito")
            ExcludedFonts.Add("Courier New")
            ExcludedFonts.Add("DejaVu Sans")
            ExcludedFonts.Add("DejaVu Sans Mono")
            ExcludedFonts.Add("DejaVu Serif")
            ExcludedFonts.Add("DejaVu Serif Condensed")
            ExcludedFonts.Add("Droid Sans")
            ExcludedFonts.Add("FreeMono")
            ExcludedFonts.Add("Gnuolane Free")
            ExcludedFonts.Add("Lucida Sans")
            ExcludedFonts.Add("Steelfish")
            ExcludedFonts.Add("Tahoma")
            ExcludedFonts.Add("Times New Roman")
            ExcludedFonts.Add("URW Bookman L")

            Dim FontRows As New List(Of AdditionalFont)
            Dim EnabledFonts As New HashSet(Of String)
            Dim FontsFile = CurrentProject.FontsFile
            ' The fonts file lists one enabled font name per line. If the file is missing, no font
            ' starts enabled.
            If File.Exists(FontsFile) Then
                Dim FontsArray = File.ReadAllLines(FontsFile, System.Text.Encoding.UTF8)
                EnabledFonts.UnionWith(FontsArray)
            End If
            ' Adds one row per installed family that has a non-empty name and is not excluded. A
            ' family is ticked when its name appears in the file.
            For Each Font As Drawing.FontFamily In (New Drawing.Text.InstalledFontCollection).Families
                If Font.Name.Length > 0 Then
                    If Not ExcludedFonts.Contains(Font.Name) Then
                        Dim FontRow As New AdditionalFont(Font.Name)
                        FontRow.Enabled = EnabledFonts.Contains(Font.Name)
                        FontRows.Add(FontRow)
                    End If
                End If
            Next

            GridControl_Fonts.DataSource = FontRows

            For Each Column As GridColumn In GridView_Fonts.Columns
                Column.Caption = Translate.GetScreenText(Column.FieldName)
            Next
            ' Only the Enabled column stays editable.
            GridView_Fonts.Columns.Item(STR_NAME).OptionsColumn.AllowEdit = False
        Else
            XtraTabPage_Fonts.PageVisible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the names of the ticked rows, one per line, replacing the whole fonts file. For
    ''' example, rows A (ticked) and B (unticked) leave a file containing only A. It relies on the
    ''' list that SetupFontsGrid bound under the same condition.
    ''' </summary>
    Private Sub SaveAdditionalFonts()
        If CurrentProject.Database.ScaleType = "XM SERIES" And CurrentProject.Database.VersionNumber >= 5030000 Then
            Dim FontRows = CType(GridControl_Fonts.DataSource, List(Of AdditionalFont))
            Dim EnabledNames = From A In FontRows
                    Where A.Enabled = True
                    Select A.Name
            File.WriteAllLines(CurrentProject.FontsFile, EnabledNames.ToArray)
        End If
    End Sub
End Class
