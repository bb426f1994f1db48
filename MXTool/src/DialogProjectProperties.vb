Imports System.Windows.Forms
Imports log4net
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports System.Xml.Linq
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class DialogProjectProperties
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DialogProjectProperties))

    ' Used to indicate the display behaviour of this dialog
    Public Enum UpdateModeEnum
        ' User wants to create a new project
        CreateNew
        ' User wants to create a new project with initial values
        CreateNewFromScale
        ' User wants to updates the currently loaded project
        EditProperties
    End Enum

    Private ReadOnly m_UpdateMode As UpdateModeEnum
    Private ReadOnly m_ScaleType As String
    Private ReadOnly m_Version As String
    Private ReadOnly m_CustomerName As String
    Private ReadOnly m_ProjectName As String
    Private ReadOnly m_ProjectCategory As String
    Private ReadOnly m_CustomerNameHistory As New AutoCompleteStringCollection
    Private ReadOnly m_CustomerNameHistoryFilename As String = Globals.ApplicationDataLocation & "\CustomerNames.xml"

    ''' <summary>
    ''' These are raw folder names, kept parallel to the translated combo items.
    ''' </summary>
    Private Countries As New List(Of String)

    ''' <summary>
    ''' XTRA Series is a display name only; XM Series is the value returned to callers and used for
    ''' lookups.
    ''' </summary>
    Public Const STR_XM_SERIES As String = "XM Series"
    Public Const STR_XTRA_SERIES As String = "XTRA Series"

    ''' <summary>
    ''' Default constructor - creates a dialog wherein you can select a scale and version from the list of supported 
    ''' scales and the information.
    ''' </summary>
    ''' <remarks>
    ''' This constructor is really only needed because the designer complains if it doesn't exist.
    ''' </remarks>
    Public Sub New()
        ' InitializeComponent runs before the throw, but any runtime call still fails; use the
        ' constructor with an update mode.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Not implemented - this constructor should not be called
        Throw New System.NotImplementedException("Not implemented")
    End Sub

    ''' <summary>
    ''' Alternate constructor - creates a dialog wherein you can update the information in the passed
    ''' structure. Depending on the UpdateMode the dialog will show either creating a new project (choose the
    ''' scale/version and enter the project information) or updating the project information.
    ''' </summary>
    ''' <param name="UpdateMode"> What to update the project details from - see the enumerations supporting this. </param>
    ''' <param name="ScaleType"> The type of scale (before converting to something other than "XMSeries" or "XTSeries" all
    ''' XTRA and XMX scales are just "XMSeries" or "XTSeries" respectively.</param>
    ''' <param name="ScaleVersion"> The version of the scale. </param>
    ''' <param name="CustomerName"> The customer name for the project. </param>
    ''' <param name="ProjectName"> The project name for the project. </param>
    ''' <param name="ProjectCategory"> The MXi project category for the project. </param>
    ''' <remarks>
    ''' Throws an Exception on error.
    ''' </remarks>
    Public Sub New(ByVal UpdateMode As UpdateModeEnum, ByVal ScaleType As String, ByVal ScaleVersion As String,
                   ByVal CustomerName As String, ByVal ProjectName As String, ByVal ProjectCategory As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_UpdateMode = UpdateMode
        m_ScaleType = ScaleType
        ' The version is kept as a display version to match the DisplayVersion items in the
        ' version combo. ScaleVersion converts it back through GetVersion.
        m_Version = Database_Editor.SupportedScales.GetDisplayVersion(ScaleType, ScaleVersion)
        m_ProjectName = ProjectName
        m_CustomerName = CustomerName
        m_ProjectCategory = ProjectCategory

        ' Load historical customer names
        LoadCustomerNameHistory()

        ' Initialise texts 
        GetScreenTexts()
    End Sub

    ''' <summary> Overrides the default Show Dialog so that we can set the initial position. </summary>
    ''' <param name="owner"> Will be set if it is a known window, otherwise, will be nothing. </param>
    Public Overloads Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
        If owner Is Nothing Then
            ' The designer sets CenterParent, which has no parent to centre on without an owner.
            Me.StartPosition = FormStartPosition.CenterScreen
            Return MyBase.ShowDialog()
        Else
            Return MyBase.ShowDialog(owner)
        End If
    End Function

    ''' <summary>
    ''' Initialise the window
    ''' </summary>
    Private Sub DialogProjectProperties_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetupUI()
    End Sub

    ''' <summary> Validate the project information if OK is pressed. </summary>
    Private Sub DialogProjectProperties_FormClosing(ByVal sender As System.Object,
                                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            ' Validate the project
            If DxValidationProvider_Project.Validate = False Then
                ' Validation is in Manual mode, so the not-blank rules on customer, project,
                ' category, scale and version are checked only here. Cancelling keeps the dialog
                ' open with the errors shown.
                e.Cancel = True
            Else
                ' This is reached only after validation passed, so a blank customer name never
                ' enters the history.
                SaveCustomerNameHistory()

                ' Countries holds the untranslated folder names in the same order as the combo
                ' items, so the selected index maps the shown translation back to its folder name.
                ' This runs in every mode, so when the country row is hidden it stores the default
                ' picked in LoadCountries.
                Database.MXSettings.Project_Country = Countries(ComboBoxEdit_Country.SelectedIndex)
                Database.MXSettings.SaveSettings()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Respond to a change in ScaleType by loading the appropriate versions.
    ''' </summary>
    Private Sub ComboBoxEdit_ScaleType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ComboBoxEdit_ScaleType.SelectedIndexChanged
        LoadVersions()
    End Sub

    ''' <summary>
    ''' Show the project file's folder in Explorer
    ''' </summary>
    Private Sub ButtonEdit_Filename_ButtonClick(ByVal sender As System.Object,
                                                ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                                Handles ButtonEdit_Filename.ButtonClick
        Try
            ' As we don't put the project name in the field until we've got one, check that we have a project name
            If TextEdit_ProjectName.EditValue <> "" Then
                ' Show the folder where the file is
                Call Globals.ShowInExplorer(CStr(ButtonEdit_Filename.EditValue), True)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)

            ' The error is shown without closing the dialog.
            Call Globals.Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the UI by loading the scales versions and setting the values to the last used. Also resets the default value
    ''' on several components depending on the context.
    ''' </summary>
    Private Sub SetupUI()
        ' Load initial scales
        LoadScales()
        ' Load initial versions
        LoadVersions()

        ' Load countries
        LoadCountries()

        ' The mode in which we operate determines what we set and how the controls are
        ' enabled 
        Select Case m_UpdateMode
            ' Only the customer is preset; scale and version keep the defaults chosen by
            ' LoadScales and LoadVersions.
            Case UpdateModeEnum.CreateNew
                TextEdit_CustomerName.EditValue = m_CustomerName
            Case UpdateModeEnum.CreateNewFromScale
                ComboBoxEdit_ScaleType.Enabled = False
                ComboBoxEdit_Version.Enabled = False

                'Translate XM and XT series to XTRA Series on combobox.
                ComboBoxEdit_ScaleType.Text = If(m_ScaleType.ToUpperInvariant = "XM SERIES" Or
                                                 m_ScaleType.ToUpperInvariant = "XT SERIES", STR_XTRA_SERIES, m_ScaleType)

                ' The version is set after the scale type because changing the scale fires
                ' SelectedIndexChanged, which reloads the versions and selects the latest,
                ' overwriting any earlier choice.
                ComboBoxEdit_Version.Text = m_Version
                TextEdit_CustomerName.EditValue = m_CustomerName
                TextEdit_ProjectName.EditValue = m_ProjectName

            Case UpdateModeEnum.EditProperties
                ComboBoxEdit_ScaleType.Enabled = False
                ComboBoxEdit_ScaleType.EditValue = If(m_ScaleType.ToUpperInvariant = "XM SERIES" Or
                                                      m_ScaleType.ToUpperInvariant = "XT SERIES", STR_XTRA_SERIES, m_ScaleType)

                ComboBoxEdit_Version.Enabled = False
                ' Set after the scale type for the same reason: the scale change reloads and
                ' reselects the versions.
                ComboBoxEdit_Version.EditValue = m_Version

                TextEdit_MXiCategory.Enabled = True
                TextEdit_MXiCategory.EditValue = m_ProjectCategory
                TextEdit_CustomerName.EditValue = m_CustomerName
                TextEdit_ProjectName.EditValue = m_ProjectName

            Case Else
                Throw New ApplicationException("Unknown update mode")
        End Select

        ' Each hidden row is subtracted from the form height, so the buttons anchored to the
        ' bottom move up with it.
        If m_UpdateMode <> UpdateModeEnum.CreateNew Then
            'Remove Country field because it is not needed when all entries have been made.
            LayoutControlItem_Country.HideToCustomization()
            'Shrink Form accordingly
            Me.Height -= Me.LayoutControlItem_Country.Height

        End If

        'determine if the logged in user has rights to change Project Category
        If Not Database.LoggedInUserRights.IsSecuredFunctionAllowed(Database.LoggedInUserRights.SecuredFunctionsEnum.SetMXiProjectCategory) Then
            'If there is a validation rule applied to a control
            'on a form, you must prevent the rule from validation at runtime.
            Me.DxValidationProvider_Project.SetValidationRule(TextEdit_MXiCategory, Nothing)
            'Remove control from view
            LayoutControlItem_MXiCategory.HideToCustomization()
            'shrink form
            Me.Height -= Me.LayoutControlItem_MXiCategory.Height
        End If

        'Is the person allowed access to the project file location
        If Not Database.LoggedInUserRights.IsSecuredFunctionAllowed(Database.LoggedInUserRights.SecuredFunctionsEnum.EditProjectProperties) Or
            m_UpdateMode = UpdateModeEnum.CreateNew Then 'Hide if Create New

            'Remove control from view
            LayoutControlItem_Filename.HideToCustomization()
            'shrink form
            Me.Height -= Me.LayoutControlItem_Filename.Height
        Else
            ' This row is shown only outside CreateNew and to users with the file location right.
            If Database.MXSettings.App_LastOpenedProjectFilename <> "" Then
                ButtonEdit_Filename.EditValue = Database.MXSettings.App_LastOpenedProjectFilename
            Else
                ' With the browse button disabled, the placeholder text can never reach
                ' ShowInExplorer.
                ButtonEdit_Filename.EditValue =
                    Localisation.Translate.GetScreenText("Yet to be saved...")

                'Nothing to browse to until the project has been saved.
                ButtonEdit_Filename.Properties.Buttons.Item(0).Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Load Countries To ComboBox and set default value.
    ''' </summary>
    Private Sub LoadCountries()

        Dim NamesList As List(Of String)
        Dim DirectoryInfo As IO.DirectoryInfo
        Dim Name As String

        ' Return the array of country directories
        NamesList =
            New List(Of String)(
                IO.Directory.EnumerateDirectories(Globals.DefaultDataLocation))

        ' Order the array by name
        NamesList.Sort()

        ' Every path shares the same parent, so sorting full paths orders them by folder name.
        For Each pathName As String In NamesList
            DirectoryInfo = New IO.DirectoryInfo(pathName)
            Name = DirectoryInfo.Name

            'skip the 'Default' folder
            If Name <> "Default" Then
                ' This must stay in step with the combo item added next; the index is shared when
                ' the dialog closes with OK.
                Countries.Add(Name)
                ComboBoxEdit_Country.Properties.Items.Add(Localisation.Translate.GetScreenText(Name))
            End If
        Next

        ComboBoxEdit_Country.SelectedIndex = Database.MXSettings.SelectDefaultCountryIndex(Countries)

    End Sub

    ''' <summary>
    ''' Loads the scales in to the combo box tying to select the currently selected item (we do this so 
    ''' we can recover from reloading versions).
    ''' </summary>
    ''' <remarks>
    ''' NB if the scale is not in the list, it defaults to the first scale in the list.
    ''' </remarks>
    Private Sub LoadScales()
        Dim ScaleList As IEnumerable(Of String)

        ' Clear the combo box 
        ComboBoxEdit_ScaleType.Properties.Items.Clear()

        ' Get the list of scales - ideally. we'd return the DisplayScaleType, but this requires a back registration
        ' in the SupportedScale structure. For the moment, we won't do it - we'll just filter out unique scale types
        ScaleList = (From items In Database_Editor.SupportedScales.Scale _
                     Order By items.SortOrder _
                     Select items.Type).Distinct

        ' Do display translation
        For Each scale As String In ScaleList
            If scale.ToUpperInvariant = "XM SERIES" Then
                ComboBoxEdit_ScaleType.Properties.Items.Add(STR_XTRA_SERIES)
            ElseIf scale.ToUpperInvariant = "XT SERIES" Then
                'We do not want to display XT Series it doesnt exist as it
                'is always translated to it's other sub types.
                'so we do nothing here.
            Else
                ComboBoxEdit_ScaleType.Properties.Items.Add(scale)
            End If
        Next

        ' Set the scale to the initial one
        SetInitialScale()
    End Sub

    Private Sub SetInitialScale()
        ' A stored "XM Series" is not in the list, which shows "XTRA Series" instead, so it falls
        ' to the first item here. The modes that preset the scale set the translated name again in
        ' SetupUI.
        If ComboBoxEdit_ScaleType.Properties.Items.Contains(m_ScaleType) Then
            ComboBoxEdit_ScaleType.Text = m_ScaleType
        Else
            ' Changing the index fires SelectedIndexChanged, which already loads the versions
            ' before SetupUI loads them again.
            ComboBoxEdit_ScaleType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the versions  in to the combo box tying to select the currently selected item (we do this so 
    ''' we can recover from reloading versions).
    ''' </summary>
    ''' <remarks>
    ''' NB if the version is not in the list, it defaults to the latest version.
    ''' </remarks>
    Private Sub LoadVersions()
        Dim VersionList As IEnumerable(Of String)
        Dim SelectType As String

        ' Get the scale type before we clear 
        SelectType = ComboBoxEdit_ScaleType.Text
        ' Clear the contents
        ComboBoxEdit_Version.Properties.Items.Clear()

        'Being XM Series make sure we select XM series for the next two commands.
        If SelectType = STR_XTRA_SERIES Then
            ' The combo shows "XTRA Series", but the supported scale data is keyed by "XM Series".
            SelectType = STR_XM_SERIES
        End If

        ' Get the version list - these are the DisplayVersions
        VersionList = (From items In Database_Editor.SupportedScales.Scale _
                       Where items.Type = SelectType And items.Supported And items.ConversionOnly = False _
                       Select items.DisplayVersion)

        ' Do display translation
        For Each version As String In VersionList
            ' The last item is taken as the latest below, so this relies on the source listing
            ' versions oldest first. With no matching versions the index becomes -1 and the
            ' version stays blank, which validation rejects on OK.
            ComboBoxEdit_Version.Properties.Items.Add(version)
        Next

        ' Setup the initial version to be the latest
        ComboBoxEdit_Version.SelectedIndex = ComboBoxEdit_Version.Properties.Items.Count - 1

    End Sub

    ''' <summary> Load Name History From The XML File </summary>
    Private Sub LoadCustomerNameHistory()
        Dim XmlDoc As XDocument
        Dim Element As XElement

        ' Read the existing list
        Dim ns As XNamespace = XNamespace.Get("")
        Dim rootName As XName = ns.GetName("customerNames")
        Dim elementName As XName = ns.GetName("name")

        Try
            ' If the file exists, load it
            If (File.Exists(m_CustomerNameHistoryFilename)) Then
                ' Clear the current version
                m_CustomerNameHistory.Clear()

                ' If the file cannot be parsed, the catch below leaves the history empty after the
                ' Clear. The next save then rewrites the file from that empty list plus the new
                ' name.
                XmlDoc = XDocument.Load(m_CustomerNameHistoryFilename)

                ' Put the contents in to a list
                For Each Element In XmlDoc.Elements(rootName).Elements(elementName)
                    m_CustomerNameHistory.Add(Element.Value)
                Next

                ' Set up auto complete on the text box - we'll get odd behaviour if we do this more than once
                With TextEdit_CustomerName.MaskBox
                    .AutoCompleteSource = AutoCompleteSource.CustomSource
                    .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                    ' Autocomplete is only wired when the file exists, so on a first run there are
                    ' no suggestions until the dialog is opened again after a save.
                    .AutoCompleteCustomSource = m_CustomerNameHistory
                End With
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>Save The List Of Customer Names to an XML file</summary>
    Private Sub SaveCustomerNameHistory()
        Try
            ' Add the customer name unless it is already in the list
            If Not m_CustomerNameHistory.Contains(CStr(TextEdit_CustomerName.EditValue)) Then
                ' EditValue is non-blank here because validation has already passed.
                m_CustomerNameHistory.Add(TextEdit_CustomerName.EditValue)
            End If

            ' Trim returned list to 10
            While m_CustomerNameHistory.Count > 10
                ' New names are appended at the end, so index 0 is the oldest. A name already in
                ' the list is not moved, so age is by first entry, not last use. For example, with
                ' 10 names, adding an 11th drops the first.
                m_CustomerNameHistory.RemoveAt(0)
            End While
            ' Setup an XMLDocument
            Dim ns As XNamespace = XNamespace.Get("")
            Dim rootName As XName = ns.GetName("customerNames")
            Dim elementName As XName = ns.GetName("name")

            Dim xml = New XElement(rootName)
            xml.Add(From entry As String In m_CustomerNameHistory
                    Select New XElement(elementName, entry))

            xml.Save(m_CustomerNameHistoryFilename)

        Catch ex As Exception
            ' Failures are only logged, so a failed write never stops the dialog from closing.
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary> Get Screen Texts From Translation File </summary>
    Private Sub GetScreenTexts()
        'TranslateText of form
        Me.Text = Localisation.Translate.GetScreenText(Me.Text)
        SimpleButton_Cancel.Text = Localisation.Translate.GetScreenText(SimpleButton_Cancel.Text)
        SimpleButton_OK.Text = Localisation.Translate.GetScreenText(SimpleButton_OK.Text)
        ButtonEdit_Filename.Properties.Buttons.Item(0).ToolTip =
            Localisation.Translate.GetScreenText(ButtonEdit_Filename.Properties.Buttons.Item(0).ToolTip)

        'Then translate the controls in the layout one by one
        Globals.GetScreenTextsRecurse(Me.LayoutControl_Project)
    End Sub
#Region "Interface"

    ''' <summary>
    ''' Access to the selected scale type 
    ''' </summary>
    Public ReadOnly Property ScaleType() As String
        Get
            'Need to convert XTRASeries to XMSeries for Database and other code
            Return If(ComboBoxEdit_ScaleType.Text = STR_XTRA_SERIES, STR_XM_SERIES, ComboBoxEdit_ScaleType.Text)
        End Get
    End Property

    ''' <summary>
    ''' Access to the selected scale version.
    ''' </summary>
    Public ReadOnly Property ScaleVersion() As String
        Get
            'Need to convert XTRASeries to XMSeries for Database and other code
            If ComboBoxEdit_ScaleType.Text = STR_XTRA_SERIES Then
                ' Display "XTRA Series" maps back to "XM Series" so the display version resolves
                ' against the stored scale type.
                Return Database_Editor.SupportedScales.GetVersion(STR_XM_SERIES, CType(ComboBoxEdit_Version.EditValue, String))
            Else
                Return Database_Editor.SupportedScales.GetVersion(CType(ComboBoxEdit_ScaleType.EditValue, String),
                                                                  CType(ComboBoxEdit_Version.EditValue,
                                                                        String))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Provides access to the specified MXi category 
    ''' </summary>
    Public ReadOnly Property MXiCategory() As String
        Get
            ' This returns Nothing if the category was never set, for example in CreateNew, or
            ' when the field is hidden and its rule removed.
            Return CType(TextEdit_MXiCategory.EditValue, String)
        End Get
    End Property

    ''' <summary>
    ''' Access to the customer name 
    ''' </summary>
    Public ReadOnly Property CustomerName() As String
        Get
            Return CType(TextEdit_CustomerName.EditValue, String)
        End Get
    End Property

    ''' <summary> Access To The ProjectName </summary>
    Public ReadOnly Property ProjectName() As String
        Get
            ' Text gives an empty string when nothing was entered, whereas the EditValue-based
            ' properties can return Nothing.
            Return TextEdit_ProjectName.Text
        End Get
    End Property
#End Region
End Class
