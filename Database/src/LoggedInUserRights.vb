Imports GalleNix

''' <summary>
''' Holds the logged-in user and their rights in shared state, so there is one user per
''' AppDomain.
''' </summary>
Public Class LoggedInUserRights

#Region "Declarations"

    Private Shared m_User As USER
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(LoggedInUserRights))
    ''' <summary>
    ''' Holds each secured function ID once, however many of the user's roles grant it.
    ''' </summary>
    Private Shared ReadOnly m_UserRights As New List(Of Integer)
    ''' <summary>
    ''' Stays False until Init completes, and every guarded member throws
    ''' NotInitialisedException until then.
    ''' </summary>
    Private Shared m_IsInitialised As Boolean

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Enum to easily track the list of secured functions (from FUNCTION table)
    ''' </summary>
    Public Enum SecuredFunctionsEnum
        ' File Menu Split Off
        ShowMRUProjectsMenuItem = 100
        ''' <summary>
        ''' Values are compared as integers with SECURED_FUNCTIONS_IN_ROLE IDs, so each must
        ''' equal its ID in the FUNCTION table. A mismatch silently denies access.
        ''' </summary>
        OpenProject = 101
        SaveProject = 102
        NewProject = 103
        ExportProject = 104
        ExportToMXi = 105
        ConvertProject = 106
        EmailProject = 107
        EditProjectProperties = 108
        ImportFromProject = 200
        ImportFromScale = 201
        ImportFromFile = 202
        ImportFromFileAndDownload = 203
        ImportFromMXi = 204
        SetMXiProjectCategory = 205
        LoadAlertDetails = 300
        LoadDiagnostics = 301
        LoadAssetInfo = 302
        Ping = 303
        AllowFullScreen = 304
        Preferences = 305
        ResetChangeFlags = 400
        PurgeDeletions = 401
        DeleteAllData = 402
        ImportFailedTotals = 403
        EmailApplicationLogs = 404
        PeerDataManagement = 405
        TotalsExport = 500
        TotalsArchive = 501
        TotalsRestore = 502
        ExcelExport = 503
        ExcelImport = 504
        ExcelGenerateBasicSpreadsheet = 505
        SendChanges = 600
        RestoreScaleData = 601
        CollectTotals = 602
        NetworkCenter = 603
        BandManagement = 604
        DeleteBand = 605
        DeleteStore = 606
        ReportCentre = 607
        JobManager = 609
        AllowJobHistoryImport = 610
        MXAlerts = 611
        DatabaseEditor = 700
        KeyboardDesigner = 701
        LabelDesigner = 702
        PLUEditor = 703
        MixAndMatchEditor = 704
        MXScheduledTasks = 705
        BarcodeEditor = 706
        DepartmentEditor = 707
        DiscountEditor = 708
        LedgerEditor = 709
        PaymentTypeEditor = 710
        EftEditor = 711
        GroupEditor = 712
        MediaEditor = 713
        MessageEditor = 714
        NutrientEditor = 715
        PluMacroEditor = 716
        ScaleSchedulerEditor = 717
        SecurityEditor = 718
        FunctionEditor = 719
        OperatorEditor = 720
        TimePeriodEditor = 721
        TraceSchemeEditor = 722
        ScheduledTaskEditor = 723
        UserEditor = 724
        RoleEditor = 725
        TaxRateEditor = 726
        PrintDataEditor = 727
        NominalWeightEditor = 728
        SurchargeEditor = 729
        ScaleSettingsEditor = 730
        ContainerEditor = 731
        InformationVoucherEditor = 732
        PromotionVoucherEditor = 733
        PackRunEditor = 734
        BinEditor = 735
        OperatingModeEditor = 736
        ElectronicShelfLabelEditor = 737
        NetworkManagement = 809
    End Enum

#End Region

#Region "Methods"

    ''' <summary>
    ''' Set the logged in user
    ''' </summary>
    ''' <param name="UserE">The user</param>
    Public Shared Sub Init(ByVal UserE As USER)

        ' Explicitly set this flag as soon as we start, so we don't
        ' get any errors when retrieving User Rights from the Database.
        m_IsInitialised = False

        ' Get the User Rights before setting the flag, so we don't get ourself into any loops.
        LoadUserRights(UserE)

        ' Set the User Object.
        m_User = UserE

        ' Set the Current User, to be used by the Audit Trail system.
        ' N.B. This will be accessed via the AppDomain.CurrentDomain.SetDatas("userId")
        ' in the Audit Trail database trigger for all tables.
        AppDomain.CurrentDomain.SetData("userId", m_User.ID)

        ' Explicitly set this flag as the last thing, after we've gathered the user rights.
        m_IsInitialised = True

    End Sub

    ''' <summary>
    ''' Populate functions from all roles assigned to the user
    ''' </summary>
    ''' <param name="UserE">The logged in user</param>
    Private Shared Sub LoadUserRights(ByVal UserE As USER)
        m_Logger.Debug("Getting rights for user " & UserE.ID)
        ' The roles are loaded explicitly before they are counted and iterated.
        UserE.ROLEs.Load()
        ' Cleared before the role check, so a user with no roles leaves no rights behind from
        ' an earlier login.
        m_UserRights.Clear()
        If UserE.ROLEs.Count > 0 Then
            For Each Role As ROLE In UserE.ROLEs
                m_Logger.Trace("User is assigned role - " & Role.ID)
                Role.SECURED_FUNCTIONS_IN_ROLE.Load()
                For Each SecuredFunction As SECURED_FUNCTIONS_IN_ROLE In Role.SECURED_FUNCTIONS_IN_ROLE
                    m_Logger.Trace("Role is assigned function - " & SecuredFunction.ID)
                    ' Check that the user-right hasn't already been added, in
                    ' case it's assigned to more than 1 of the assigned Roles.
                    If Not m_UserRights.Contains(SecuredFunction.ID) Then
                        m_UserRights.Add(SecuredFunction.ID)
                    End If
                Next
            Next
        Else
            m_Logger.DebugFormat("User {0} has no roles", UserE.ID)
            ' Thrown before Init assigns m_User and sets the flag. The guarded members then
            ' throw NotInitialisedException, and User still returns the previous user.
            Throw New UserHasNoRoleException
        End If
    End Sub

    ''' <summary>
    ''' Is the logged in user allowed to access the specified secured function
    ''' </summary>
    ''' <param name="SecuredFunction">The secured function</param>
    Public Shared Function IsSecuredFunctionAllowed(ByVal SecuredFunction As SecuredFunctionsEnum) As Boolean
        If m_IsInitialised Then
            ' The rights are a snapshot taken at Init, so role changes made later are not seen
            ' until Init runs again.
            Return m_UserRights.Contains(SecuredFunction)
        End If
        Throw New NotInitialisedException
    End Function

    ''' <summary>
    ''' Is the specified user assigned to the specified role
    ''' </summary>
    ''' <param name="RoleID">Role ID to check for user</param>
    Public Shared Function IsUserAssignedRole(ByVal RoleID As String) As Boolean
        If m_IsInitialised Then
            ' Unlike the rights check, the user's roles are loaded again on every call.
            m_User.ROLEs.Load()
            Dim UserRole As ROLE = m_User.ROLEs.Where(Function(w) w.ID = RoleID).FirstOrDefault
            If UserRole IsNot Nothing Then
                Return True
            End If
            Return False
        End If
        Throw New NotInitialisedException
    End Function

    ''' <summary>
    ''' Is the logged in user allowed to access the MultiStore feature set?
    ''' </summary>
    Public Shared Function IsMultiStoreFeatureSetAllowed() As Boolean
        ' Only feature code "47" passes. Every other licence throws rather than returning
        ' False, so callers never receive False.
        If GlobalLicenseDetails.FeatureCode = "47" Then
            Return True
        Else
            ' {0} is the licence name and {1} is a line break.
            Throw New ApplicationException(String.Format(Localisation.Translate.GetScreenText("To be able to access this feature you must have a MXBusiness Pro license. You are currently operating under a {0} license.{1}{1}To upgrade please contact your sales representative."), GlobalLicenseDetails.Name, vbCrLf))
        End If
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Retrieve the ID of the logged in user
    ''' </summary>
    Public Shared ReadOnly Property UserID() As String
        Get
            If m_IsInitialised Then
                Return m_User.ID
            End If
            Throw New NotInitialisedException
        End Get
    End Property

    ''' <summary>
    ''' Retrieve the Name of the logged in user
    ''' </summary>
    Public Shared ReadOnly Property UserName() As String
        Get
            If m_IsInitialised Then
                Return m_User.NAME
            End If
            Throw New NotInitialisedException
        End Get
    End Property

    ''' <summary>
    ''' Get the logged in user
    ''' </summary>
    Public Shared ReadOnly Property User As USER
        Get
            ' Unlike UserID and UserName, there is no initialisation check here. It returns
            ' Nothing before the first Init, and the previous user if a later Init failed.
            Return m_User
        End Get
    End Property

#End Region

End Class
