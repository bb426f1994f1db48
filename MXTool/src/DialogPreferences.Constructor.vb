' Sets up the preferences dialog: the constructor fills the language and driver logging combos,
' runs the email type handler, picks the General tab, then loads screen texts and settings, and
' Load reads culture info.
Imports log4net
Imports MXTool.Database.MXSQLSettings
Imports MXTool.Database
Imports DevExpress.XtraTab
Imports MXTool.Database.Allergens

Partial Public Class DialogPreferences
    Inherits DevExpress.XtraEditors.XtraForm

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(DialogPreferences))

    ''' <summary>
    ''' Field initializers run before the constructor body, so these values are captured before
    ''' GetSettings runs.
    ''' </summary>
    Private m_PreviousLanguage As String = Database.MXSettings.Int_Language_UI
    Private m_PreviousLoggingLevel As Integer = Database.MXSettings.App_LoggingLevel
    Private m_Countries As New List(Of String)
    Private m_DeletedAllergens As New List(Of Allergens.AllergenItem)
    Private m_PreviousMXBProTrial As Boolean = My.Settings.App_AllowMXBProTrial
    Public Sub New()
        InitializeComponent()
        Me.ComboBoxEdit_UILanguage.Properties.Items.AddRange(Database.MXSettings.SupportedLanguages)
        Me.ComboBoxEdit_DriverLogging.Properties.Items.AddRange(Database.MXSettings.DriverLoggingLevels)
        Me.LayoutControlItem_AllowCustom.HideToCustomization()
        ' Runs the selection handler once by direct call, with empty event arguments, before
        ' GetSettings fills the controls.
        Me.ComboBoxEdit_EmailType_SelectedValueChanged(Me, New System.EventArgs)
        xtraTabControl_Prefs.SelectedTabPage = xtraTabPage_General
        Me.GetScreenTexts()
        Me.GetSettings()
    End Sub

    Private Sub DialogPreferences_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs at Load, after the constructor has finished.
        Me.GetCurrentCultureInfo()
    End Sub

End Class
