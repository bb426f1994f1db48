' MXSettings holds application settings as shared properties, each with a DefaultValue attribute,
' and mirrors them through reflection to an MXSETTINGS table of name/value text rows.
' RefreshSettings loads each public property by its name through GetSetting and falls back to the
' attribute default when no row exists. After a successful load it calls ApplyFirstRunDefaults,
' which fills empty or invalid values and saves. SaveSettings writes each property back through
' UpdateSetting and then notifies the scheduler service. Only String, Byte, Integer, Boolean and
' Size values are converted, and any other type throws.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Drawing
Imports System.Data.Objects
Imports System.Xml.XPath
Imports GalleNix
Imports log4net

Public Class MXSettings

    Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXSettings))

    ''' <summary>
    ''' Built once when the type initializes, from the common application data folder and the
    ''' instance name. ApplyFirstRunDefaults uses it only when App_BackupLocation is empty; the next
    ''' field does the same for App_AutoBackupLocation.
    ''' </summary>
    Shared ReadOnly m_DefaultBackupLocation As String = $"{System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)}\DormeTo\MXBusiness\{IniFile.GetLongInstanceName()}\Backups"
    Shared ReadOnly m_DefaultAutoBackupLocation As String = $"{System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)}\DormeTo\MXBusiness\{IniFile.GetLongInstanceName()}\AutoBackups"

#Region "Generic methods and functions to store / retrieve settings"

    Public Shared ReadOnly MetaDataProperties As New Dictionary(Of String, String)

    ''' <summary>
    ''' Refresh the in memory cache of settings from the database
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub RefreshSettings()

        ' Both Catch blocks set this before rethrowing, so the Finally block applies first-run
        ' defaults only after a read that succeeded. That keeps defaults from being saved over a
        ' database that could not be read.
        Dim SkipFirstRunDefaults As Boolean = False

        Try

            m_Logger.Debug("Refreshing settings from database")

            Dim x As Type = GetType(MXSettings)
            ' Each public property of the class counts as a setting, and its name is the database
            ' key. Adding a public shared property therefore adds a setting, and renaming one
            ' orphans its stored row.
            Dim PIs() As PropertyInfo = x.GetProperties()

            For Each p As PropertyInfo In PIs
                ' The Try is per property, so a missing row resets only that property and the loop
                ' goes on. Any other exception, such as a failed type conversion, ends the whole
                ' refresh.
                Try
                    ' The properties are shared, so SetValue ignores the target object; passing
                    ' the Type is enough.
                    p.SetValue(x, GetSetting(p.Name, p.PropertyType), Nothing)
                Catch ex As SettingDoesNotExistException
                    m_Logger.Trace(ex.Message)
                    ' The setting does not exist so reset the property back to its defaults
                    ResetProperty(x, p)
                End Try
                ' The value is read back after the set or reset, so the trace shows what is
                ' actually in memory. The password is masked by its property name.
                m_Logger.TraceFormat("  Name: {0} Value: {1}", p.Name, If(p.Name = "Email_Password", "********", p.GetValue(x, Nothing)))
            Next

            m_Logger.Debug("Settings refreshed")

        Catch ex As IncompatibleDatabaseSchemaException

            ' Skip any first run default logic 
            SkipFirstRunDefaults = True
            Throw

        Catch ex As Exception

            ' Skip any first run default logic 
            SkipFirstRunDefaults = True
            Throw

        Finally

            ' Runs only after every property is loaded, because the first-run checks test values
            ' such as Int_Language_UI that must come from the database first.
            If Not SkipFirstRunDefaults Then
                ApplyFirstRunDefaults()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Reset all settings back to their default values.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Reset()

        Try

            m_Logger.Debug("Resetting settings back to their application defaults")

            ' Get all settings
            Dim T As Type = GetType(MXSettings)
            Dim PIs() As PropertyInfo = T.GetProperties()

            ' Every property goes back to its attribute default in memory before one save. Paths
            ' such as App_BackupLocation become "" and are written as empty until a later
            ' RefreshSettings runs ApplyFirstRunDefaults.
            For Each p As PropertyInfo In PIs
                ResetProperty(T, p)
                m_Logger.TraceFormat("Name: {0} Value: {1}", p.Name, If(p.Name = "Email_Password", "********", p.GetValue(T, Nothing)))
            Next

            MXSettings.SaveSettings()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Acts only on properties that carry attributes. The first DefaultValueAttribute found
    ''' supplies the value, and properties with no attributes keep their current value.
    ''' </summary>
    Private Shared Sub ResetProperty(ByVal T As Object, ByVal PI As PropertyInfo)

        If PI.GetCustomAttributes(True).Length > 0 Then

            Dim PropertyDefaultValue As Object() = PI.GetCustomAttributes(GetType(DefaultValueAttribute), True)

            If PropertyDefaultValue IsNot Nothing Then

                Dim DefaultAttribute As DefaultValueAttribute = TryCast(PropertyDefaultValue(0), DefaultValueAttribute)

                If DefaultAttribute IsNot Nothing Then
                    ' The attribute value keeps the type of its constructor argument, for example
                    ' Integer for DefaultValue(1). That type has to match the property type or
                    ' SetValue fails.
                    PI.SetValue(T, DefaultAttribute.Value, Nothing)
                    m_Logger.TraceFormat("  Setting reset - Name: {0} Value: {1}", PI.Name, DefaultAttribute.Value)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each property is saved with its own UpdateSetting call. The scheduler is told to refresh in
    ''' the Finally block, so it is notified even when a save throws.
    ''' </summary>
    Public Shared Sub SaveSettings()

        Try

            m_Logger.Debug("Saving settings")

            ' Save settings
            Dim T As Type = GetType(MXSettings)
            Dim PIs() As PropertyInfo = T.GetProperties()

            For Each p As PropertyInfo In PIs
                UpdateSetting(p.Name, p.GetValue(T, Nothing))
            Next

        Catch ex As Exception
            Throw
        Finally
            ' Tell the scheduler we've made a change
            MXSchedulerServiceFunctions.SendCustomCommand(MXSchedulerServiceFunctions.CustomCommandEnum.RefreshSettings, False)
        End Try

    End Sub

    ''' <summary>
    ''' Picks a country in this order: Project_Country if the list contains it; otherwise the
    ''' default_country in the current UI language file; otherwise index 0. For example, with
    ''' Countries {"UK","France"}, an empty Project_Country and a file giving "France", the result
    ''' is 1.
    ''' </summary>
    Public Shared Function SelectDefaultCountryIndex(Countries As List(Of String)) As Integer

        Dim Country As String
        Dim xmlDoc As XDocument
        Dim XNamespace As System.Xml.Linq.XNamespace
        Dim xmlName As XName

        XNamespace = System.Xml.Linq.XNamespace.Get("")

        xmlName = XNamespace.GetName("default_country")

        If Countries.Contains(Project_Country) Then
            Return Countries.IndexOf(Project_Country)
        End If

        ' The language file is named after the UI language, for example "\Language\English.xml"
        ' under the application folder. If the file is absent the result is 0.
        Dim xmlLanguagesFilename As String = $"{Globals.ApplicationLocation}\Language\{Int_Language_UI}.xml"

        If Not System.IO.File.Exists(xmlLanguagesFilename) Then Return 0

        xmlDoc = XDocument.Load(xmlLanguagesFilename)

        ' Takes the default_country attribute of the first language element whose name matches
        ' Int_Language_UI. With no match the result is Nothing, Contains returns False and the
        ' function returns 0.
        Country = (From LanguagesDoc In xmlDoc.XPathSelectElements($"/languages/language[@name='{Int_Language_UI}']") Select LanguagesDoc.@default_country).FirstOrDefault()

        If Countries.Contains(Country) Then
            Return Countries.IndexOf(Country)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Turns the value into text and upserts it by name. Booleans become "True"/"False", numbers
    ''' become their decimal text, and a Size of 800x600 becomes "800,600".
    ''' </summary>
    Private Shared Sub UpdateSetting(ByVal SettingName As String, ByVal Value As Object)

        Dim SettingValue As String
        If Value.GetType Is GetType(String) Then
            SettingValue = CType(Value, String)
        ElseIf Value.GetType Is GetType(Byte) Then
            SettingValue = Value.ToString()
        ElseIf Value.GetType Is GetType(Integer) Then
            SettingValue = Value.ToString()
        ElseIf Value.GetType Is GetType(Boolean) Then
            SettingValue = Value.ToString()
        ElseIf Value.GetType Is GetType(Size) Then
            Dim SettingSize As Size = CType(Value, Size)
            SettingValue = $"{SettingSize.Width},{SettingSize.Height}"
        Else
            Throw New Exception($"Unknown Type for setting {SettingName}")
        End If

        m_Logger.TraceFormat("Updating setting {0} to {1}", SettingName, If(SettingName = "Email_Password", "********", SettingValue))

        Dim db As ZALVIRIOEntities = SQLCEDatabaseFunctions.DB1Context

        ' Looks up the row by setting name. When none exists a new row is added; otherwise only
        ' VALUE changes.
        Dim Setting As MXSETTING = (From w As MXSETTING In db.MXSETTINGS Where w.NAME = SettingName).FirstOrDefault()

        If Setting Is Nothing Then
            db.AddToMXSETTINGS(MXSETTING.CreateMXSETTING(SettingName, SettingValue))
        Else
            Setting.VALUE = SettingValue
        End If

        ' Commits after each setting, so a failure partway through SaveSettings leaves the earlier
        ' settings already stored.
        db.SaveChanges()

    End Sub

    ''' <summary>
    ''' Reads one row and converts its text back to the property's type. A missing row raises
    ''' SettingDoesNotExistException, which RefreshSettings treats as "use the default".
    ''' </summary>
    Private Shared Function GetSetting(ByVal SettingName As String, ByVal SettingType As Type) As Object
        Dim db As ZALVIRIOEntities = SQLCEDatabaseFunctions.DB1Context
        ' StoreWins reloads the whole MXSETTINGS set from the database, overwriting cached entity
        ' values. This refresh runs once for each property read.
        db.Refresh(RefreshMode.StoreWins, db.MXSETTINGS)
        Dim Setting As MXSETTING = (From w As MXSETTING In db.MXSETTINGS Where w.NAME = SettingName).FirstOrDefault
        Dim ReturnValue As Object = ""

        If Setting IsNot Nothing Then
            If SettingType Is GetType(String) Then
                ReturnValue = Setting.VALUE
            ElseIf SettingType Is GetType(Byte) Then
                ' VB conversion from text, so "True" becomes True and "12" becomes 12. Text that
                ' cannot be converted throws InvalidCastException, which is not the
                ' missing-setting exception.
                ReturnValue = CType(Setting.VALUE, Byte)
            ElseIf SettingType Is GetType(Integer) Then
                ReturnValue = CType(Setting.VALUE, Integer)
            ElseIf SettingType Is GetType(Boolean) Then
                ReturnValue = CType(Setting.VALUE, Boolean)
            ElseIf SettingType Is GetType(Size) Then
                ' Parses the "Width,Height" form that UpdateSetting writes, so "800,600" becomes
                ' New Size(800, 600). Both formats have to stay in step.
                Dim SettingSizeArray As String() = Setting.VALUE.Split(","c)
                Dim SettingSize As Size = New Size(CInt(SettingSizeArray(0)), CInt(SettingSizeArray(1)))
                ReturnValue = SettingSize
            Else
                Throw New Exception($"  Unknown Type for setting {SettingName}")
            End If
        Else
            Throw New SettingDoesNotExistException($"  Setting does not exist {SettingName}")
        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Applies defaults for first run.
    ''' Collects default settings that are required that they have never been set yet for some reason.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub ApplyFirstRunDefaults()

        ' Each check below fills a value that is empty or invalid. The settings are saved once at
        ' the end, and only if at least one check changed something.
        m_Logger.Info("Checking if we need to apply first run defaults")

        Dim SaveRequired As Boolean = False

        ' Locate our language resources and set the UI language for internal language loading
        If Int_Language_UI = "" Then
            m_Logger.Debug("Language is required")
            Int_Language_UI = MXSettings.GetSystemLanguage()
            m_Logger.Debug("Language set to " & Int_Language_UI)
            SaveRequired = True
        End If

        ' The default backup location
        If App_BackupLocation = "" Then
            m_Logger.Debug("Default backup location is required")
            App_BackupLocation = m_DefaultBackupLocation
            m_Logger.Debug("Default backup location set to " & App_BackupLocation)
            SaveRequired = True
        End If

        ' The default auto backup location
        If App_AutoBackupLocation = "" Then
            m_Logger.Debug("Default auto backup location is required")
            App_AutoBackupLocation = m_DefaultAutoBackupLocation
            m_Logger.Debug("Default auto backup location set to " & App_AutoBackupLocation)
            SaveRequired = True
        End If

        ' The comparison is case-sensitive. Any string not in DriverLoggingLevels, including "",
        ' goes back to the attribute default "ERROR_ONLY".
        If Array.IndexOf(DriverLoggingLevels, Comms_DriverLoggingLevel) = -1 Then
            m_Logger.Debug("Resetting DriverLoggingLevel")
            ResetProperty(GetType(MXSettings), GetType(MXSettings).GetProperty("Comms_DriverLoggingLevel"))
            SaveRequired = True
        End If

        ' -1 is this property's attribute default and serves as an unset marker. The first run
        ' replaces it with 4 and saves, so later loads read 4 from the database.
        If Comms_MXAPIReadTimeOutMultiplier = -1 Then
            m_Logger.Debug("Resetting Comms_MXAPIReadTimeOutMultiplier")
            Comms_MXAPIReadTimeOutMultiplier = 4
            m_Logger.Debug("Comms_MXAPIReadTimeOutMultiplier set to " & Comms_MXAPIReadTimeOutMultiplier)
            SaveRequired = True
        End If

        ' Save the defaults if we've made any changes
        If SaveRequired Then
            SaveSettings()
        End If

    End Sub

    ''' <summary>
    ''' Uses the current thread culture. A specific culture is mapped to its parent's native name,
    ''' so de-DE gives "Deutsch" and fr-FR gives "français". The case-insensitive match then yields
    ''' "Français", and "English" is returned when nothing matches.
    ''' </summary>
    Public Shared Function GetSystemLanguage() As String

        Dim DefaultResult As String = "English"

        ' Find the current language.
        Dim CurrentCulture As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Dim CurrentLanguage As String
        If CurrentCulture.IsNeutralCulture Then
            CurrentLanguage = CurrentCulture.NativeName
        Else
            CurrentLanguage = CurrentCulture.Parent.NativeName
        End If

        For Each Language As String In SupportedLanguages
            If CurrentLanguage.ToLowerInvariant = Language.ToLowerInvariant Then
                DefaultResult = Language
            End If
        Next

        Return DefaultResult

    End Function

#End Region

#Region "Supported Languages"

    ''' <summary>
    ''' Entries are compared against culture native names and also name the language XML files, so
    ''' the spelling and accents matter.
    ''' </summary>
    Public Shared ReadOnly SupportedLanguages() As String = {"Deutsch", "English", "Español", "Français", "Italiano", "Nederlands"}

#End Region

#Region "Driver Logging Levels"

    ''' <summary>
    ''' The only values ApplyFirstRunDefaults accepts for Comms_DriverLoggingLevel.
    ''' </summary>
    Public Shared ReadOnly DriverLoggingLevels() As String = {"ERROR_ONLY", "ALWAYS", "MAJOR_INTERFACES"}

#End Region

#Region "Setting properties"

#Region "Application"

    ''' <summary>
    ''' Each DefaultValue here is used both when a row is missing and by Reset. Inline initializers
    ''' such as = "" only apply until the first refresh.
    ''' </summary>
    <DefaultValue(False)>
    Public Shared Property App_AllowDatabaseCustomisations As Boolean

    <DefaultValue(True)>
    Public Shared Property App_AlwaysAskForArchiveLocation As Boolean

    <DefaultValue("")>
    Public Shared Property App_BackupLocation As String

    <DefaultValue("")>
    Public Shared Property App_AutoBackupLocation As String

    <DefaultValue("")>
    Public Shared Property App_DefaultArchiveLocation As String

    <DefaultValue("")>
    Public Shared Property App_LastTotalsArchiveDate As String

    <DefaultValue(True)>
    Public Shared Property App_LoadDefaultDataWhenConverting As Boolean

    <DefaultValue(1)>
    Public Shared Property App_LoggingLevel As Integer

    <DefaultValue(True)>
    Public Shared Property App_GettingStarted As Boolean

    <DefaultValue("")>
    Public Shared Property App_LastBackupLocation As String

    <DefaultValue("")>
    Public Shared Property App_LastTotalsExportLocation As String = ""

    <DefaultValue("")>
    Public Shared Property App_LastOpenedProjectFilename As String = ""

#End Region

#Region "COMMS"

    <DefaultValue(True)>
    Public Shared Property Comms_AutoDeleteCompleteJobs As Boolean

    <DefaultValue(True)>
    Public Shared Property Comms_ContinueOnError As Boolean

    <DefaultValue("ERROR_ONLY")>
    Public Shared Property Comms_DriverLoggingLevel As String

    <DefaultValue(False)>
    Public Shared Property Comms_DriverDebugEnabled As Boolean

    <DefaultValue(1000)>
    Public Shared Property Comms_DriverStartupDelay As Integer

    <DefaultValue(True)>
    Public Shared Property Comms_EnableTotalsCollection As Boolean

    <DefaultValue(10)>
    Public Shared Property Comms_MaxParalellInstances As Integer

    <DefaultValue(False)>
    Public Shared Property Comms_OverwriteScaleData As Boolean

    ''' <summary>
    ''' Paired with Comms_PortNumberStart; the defaults give 40000 to 40100.
    ''' </summary>
    <DefaultValue(40100)>
    Public Shared Property Comms_PortNumberEnd As Integer

    <DefaultValue(40000)>
    Public Shared Property Comms_PortNumberStart As Integer

    <DefaultValue(3)>
    Public Shared Property Comms_RetryAttempts As Integer

    <DefaultValue(True)>
    Public Shared Property Comms_AllowComms As Boolean

    <DefaultValue(True)>
    Public Shared Property Comms_IncludeDotsForMXiExport As Boolean

    <DefaultValue(False)>
    Public Shared Property Comms_ConnectToExistingDriver As Boolean

    <DefaultValue(100)>
    Public Shared Property Comms_XMTimeOut As Integer

    <DefaultValue(100)>
    Public Shared Property Comms_XTTimeOut As Integer

    ''' <summary>
    ''' Kept at -1 on purpose, as the unset marker that ApplyFirstRunDefaults replaces.
    ''' </summary>
    <DefaultValue(-1)>
    Public Shared Property Comms_MXAPIReadTimeOutMultiplier As Integer

    <DefaultValue(True)>
    Public Shared Property Comms_CashUpAtScale As Boolean

    <DefaultValue("GPTA2")>
    Public Shared Property Comms_AllergenList As String

    <DefaultValue(False)>
    Public Shared Property Comms_SendOnlyAssignedDept As Boolean

#End Region

#Region "EMAIL"
    <DefaultValue("")>
    Public Shared Property Email_Address As String

    <DefaultValue(False)>
    Public Shared Property Email_Authenticate As Boolean

    <DefaultValue("")>
    Public Shared Property Email_LastSentToAddress As String

    ''' <summary>
    ''' The trace masking in this class matches on the literal name "Email_Password", so renaming
    ''' the property would expose it in the logs.
    ''' </summary>
    <DefaultValue("")>
    Public Shared Property Email_Password As String

    <DefaultValue(25)>
    Public Shared Property Email_Port As Integer

    <DefaultValue("")>
    Public Shared Property Email_SMTPClient As String

    <DefaultValue(False)>
    Public Shared Property Email_SSL As Boolean

    <DefaultValue("SMTP")>
    Public Shared Property Email_Type As String

    <DefaultValue("")>
    Public Shared Property Email_Username As String
#End Region

#Region "GENERAL"

    <DefaultValue(True)>
    Public Shared Property Gen_Fade As Boolean

    <DefaultValue("Office 2010 Blue")>
    Public Shared Property Gen_LookAndFeel As String

#End Region

#Region "INTERNAL"

    ''' <summary>
    ''' An empty value means no language has been chosen, and ApplyFirstRunDefaults then sets it
    ''' from GetSystemLanguage.
    ''' </summary>
    <DefaultValue("")>
    Public Shared Property Int_Language_UI As String = ""

    <DefaultValue("")>
    Public Shared Property Project_Country As String = ""

    <DefaultValue("")>
    Public Shared Property App_LastFirmwareLocation As String = ""

    <DefaultValue(False)>
    Public Shared Property App_IsPeer As Boolean = False

    <DefaultValue(False)>
    Public Shared Property App_MultiScaleMode As Boolean = False

    ''' <summary>
    ''' Stored like every other Integer setting, as decimal text.
    ''' </summary>
    <DefaultValue(60)>
    Public Shared Property App_SQLCommandTimeout As Integer

#End Region

#End Region
End Class
