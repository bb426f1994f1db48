Imports System.IO
Imports System.Threading

Namespace My

    ''' <summary>
    ''' The start of MXBusiness: exception handlers, logging, splash, database, language, driver,
    ''' licence and user; the application framework then opens FormMain.
    ''' </summary>
    Partial Friend Class MyApplication

        Private ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MyApplication))

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            MainThreadID = Thread.CurrentThread.ManagedThreadId

            log4net.Config.XmlConfigurator.Configure(New FileInfo(Path.Combine(ApplicationDataLocation, "Log4NetConfig.xml")))

            Dialog_Exception = New GalleNix.DialogException
            AddHandler System.Windows.Forms.Application.ThreadException, Sub(s, ex) ShowUnhandledException(ex.Exception)
            AddHandler AppDomain.CurrentDomain.UnhandledException, Sub(s, ex) ShowUnhandledException(CType(ex.ExceptionObject, Exception))

            Form_Splash = New GalleNix.DialogPleaseWait()
            Form_Splash.Show()
            SetFormSplashCaption("Starting")

            EntityFrameworkResources.ResourceResolver.Register()
            Database.Common.Init()
            Do
                Try
                    SQLCEDatabaseFunctions.Init(False)
                    Exit Do
                Catch ex As Exception
                    ' The server named in ConnectionSettings.xml can't be reached: let the user set it.
                    m_Logger.Error(ex)
                    Form_Splash.Hide()
                    Using dlg As New DialogSQLConnectionProperties
                        If dlg.ShowDialog() <> DialogResult.OK Then
                            e.Cancel = True
                            Return
                        End If
                    End Using
                    Form_Splash.Show()
                    Database.Common.Init()
                End Try
            Loop

            SetFormSplashCaption("Loading languages")
            InitLanguage()
            GalleNix.Common.SetLoggingLevel(CType(MXSettings.App_LoggingLevel, GalleNix.Common.Log4NetLoggingLevelEnum))
            Driver_Adapter.Driver.Init()
            ' Upgrades convert the project through this (JobManager's project conversion job).
            JobManager.Common.Init(AddressOf Projects.ConvertProjectOnThead)

            SetFormSplashCaption("Checking licence")
            ' The checks show the licence wizard when there is no licence: the topmost wait window goes out of its way.
            GalleNix.Common.SetDialogVisibility(Form_Splash, False)
            Dim Version As String = System.Windows.Forms.Application.ProductVersion
            Dim Licence As LicenseDetailsObject = GalleNix.License.CheckLicense2(True, 47, Version, True)
            If Licence.LicenseType = LicenseTypeEnum.None Then Licence = GalleNix.License.CheckLicense2(True, 41, Version, True)
            If Licence.LicenseType = LicenseTypeEnum.None Then Licence = GalleNix.License.CheckLicense2(True, 46, Version, True)
            If Licence.LicenseType = LicenseTypeEnum.Trial Then
                Using dlg As New DialogSelectMXBTrial
                    dlg.ShowDialog()
                    My.Settings.App_AllowMXBProTrial = dlg.AllowMXBProTrial
                    My.Settings.Save()
                End Using
            End If
            GalleNix.Common.SetDialogVisibility(Form_Splash, True)

            ' The program has no log-in dialog: the administrator is the user, as in the scheduler.
            LoggedInUserRights.Init(SQLCEDatabaseFunctions.DB1Context.USERs.Where(Function(u) u.ID = "admin").FirstOrDefault())
        End Sub

        Private Sub ShowUnhandledException(ex As Exception)
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex)
        End Sub

    End Class
End Namespace
