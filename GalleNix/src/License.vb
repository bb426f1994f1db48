Imports log4net
Imports System.ComponentModel
Imports Localisation.Translate
Public Class License

	Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(License))

    ''' <summary>
    ''' Capacity given to a demo licence on a capacity feature. It overrides whatever count the
    ''' native check returned, including the admin value set earlier.
    ''' </summary>
    Private Const INT_DEMO_CAPACITY_COUNT As Integer = 1000
	''' <summary>
	''' Capacity given to the "admin" user, whatever the native check returned. A later demo result
	''' on a capacity feature still lowers it to the demo count.
	''' </summary>
	Private Const INT_UNLIMITED_CAPACITY_COUNT As Integer = 100000

	Public Const STR_FEATURE_CODE_STD As String = "41"
	Public Const STR_FEATURE_CODE_REPORT_CENTRE As String = "42"
	Public Const STR_FEATURE_CODE_REPORT_DESIGNER As String = "43"
	Public Const STR_FEATURE_CODE_XS_ONLY As String = "46"
	Public Const STR_FEATURE_CODE_PRO As String = "47"

	''' <summary>Product version given by components that check a licence for any version.</summary>
	Public Const COMPONENT_GENERIC_STR As String = ""

	'Placeholder values: the response table (112 entries) is issued with the licensing SDK
	Private Shared ReadOnly SOFTWARE_KEY() As Integer = New Integer(111) {}

	''' <summary>
	''' Runs one challenge/response licence check for a feature and always returns a filled
	''' LicenseDetailsObject. On demo or missing licences it can start the activation wizard. When
	''' asked, it copies the result into GlobalLicenseDetails, which ValidateCapacity and
	''' MXSchedulerServiceFunctions.SendCustomCommand read.
	''' </summary>
	Public Shared Function CheckLicense2(ByVal ShowLAC As Boolean, ByVal FeatureCode As Integer, ByVal ProductVersion As String, ByVal UpdateGlobalLicenseDetails As Boolean) As LicenseDetailsObject
		Dim Challenge As Integer '//challenge
		Dim Result As Integer '//result code
		Dim Response As Integer '//response code
		Dim liCapacityCount As Integer '//capacity
		Dim liLicType As Integer 'lic_type
		Dim lic_type As LicenseTypeEnum = LicenseTypeEnum.None
		Dim lTimeLeft As Long  'time_left
		Dim m_LockCode, m_ErrorString As String
		' Can be Nothing when no user has been stored. The later comparison with "admin" is then
		' False.
		Dim userId As String = AppDomain.CurrentDomain.GetData("userId")

		Dim Security As New Random()

		'Pick a random seed, between 0 and 110
		Challenge = Security.Next(0, 111)

		'Expand spaces to avoid access violations
		m_LockCode = Space(20)
		m_ErrorString = Space(1000)

		Dim LicenseDetails As New LicenseDetailsObject

		Try
			m_Logger.Info("Checking feature code " & FeatureCode)

			If IsCapacity(FeatureCode) = False Then 'This If Function will change below if other capacity Features are added.
				' The native call fills Response, liLicType, lTimeLeft and liCapacityCount by
				' reference and writes into the pre-sized lock-code and error buffers. The
				' NetworkLicense argument is 0.
				Result = NativeMethods.CheckSafenetLicenseCapSA(FeatureCode, "", 0, Challenge, 0, Response, liLicType, lTimeLeft, m_LockCode, m_ErrorString, liCapacityCount)
			Else
				Result = NativeMethods.CheckSafenetLicenseCapSA(FeatureCode, "", 0, Challenge, 0, Response, liLicType, lTimeLeft, m_LockCode, m_ErrorString, liCapacityCount)
			End If

			' This runs before the licence branches, so an admin on a demo licence for a capacity
			' feature still ends with 1000, not 100000.
			If userId = "admin" Then
				liCapacityCount = INT_UNLIMITED_CAPACITY_COUNT
			End If

			m_Logger.Info("CapacityCount = " & liCapacityCount)
			m_Logger.Info("Result = " & Result)
			m_Logger.Info("Response = " & Response)
			m_Logger.Info("LicenseType = " & liLicType)
			m_Logger.Info("TimeLeft = " & lTimeLeft)
			m_Logger.Info("LockingCode = " & m_LockCode)
			m_Logger.Info("ErrorString = " & m_ErrorString)

			' A Result other than 0 or 1 leaves lic_type as None and starts no wizard.
			If Result = 1 Then '//if license is found
				' The native response must equal the table entry at the challenge index. Any
				' mismatch is treated as a failed check, whatever licence type came back.
				If SOFTWARE_KEY(CInt(Challenge)) = Response Then 'response from command must match software key response
					' A nonzero native type counts as demo. The wizard is offered before the
					' result is recorded.
					If liLicType <> 0 Then
						m_Logger.Info("Demo license found")
						If ShowLAC Then
							StartLicenseActivationWizard(FeatureCode, ProductVersion)
						End If
						lic_type = LicenseTypeEnum.Demo
						If IsCapacity(FeatureCode) Then
							liCapacityCount = INT_DEMO_CAPACITY_COUNT
						End If
						' GoTo leaves the Try block, but Finally still runs first, so
						' LicenseDetails is filled the same way on every path.
						GoTo GetOut
					ElseIf liLicType = 0 Then
						m_Logger.Info("Full license found")
						lic_type = LicenseTypeEnum.Full
						GoTo GetOut
					End If
				Else
					ABMessageBox.Show("License security check failed!", "Security Check Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
					lic_type = LicenseTypeEnum.None
					GoTo GetOut
				End If
			ElseIf Result = 0 Then
				m_Logger.Info("No license found")
				If ShowLAC Then
					StartLicenseActivationWizard(FeatureCode, ProductVersion)
				End If
				lic_type = LicenseTypeEnum.None
			End If

		Catch ex As Exception
			' lic_type keeps whatever value it had reached. Finally still builds and may publish
			' the details.
			m_Logger.Error(ex)
			ABMessageBox.ShowNoTranslate(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			LicenseDetails.FeatureCode = FeatureCode
			LicenseDetails.CapacityCount = liCapacityCount
			' lTimeLeft is treated as seconds after today's midnight. For example, 86400 gives
			' tomorrow at 00:00 and 0 gives today at 00:00.
			LicenseDetails.TimeLeft = Now.Date.AddSeconds(lTimeLeft)
			LicenseDetails.LicenseType = lic_type

			Dim strLicCodeFormat As String
			' For codes 41, 46 and 47 the capacity is appended only on a full licence. With lock
			' code "ABC" and capacity 1000, a full licence on 41 gives "41ABC-1000" and a demo
			' gives "41ABC-0". Code 42 gives "42ABC".
			Select Case FeatureCode
				Case STR_FEATURE_CODE_STD, STR_FEATURE_CODE_PRO, STR_FEATURE_CODE_XS_ONLY
					If lic_type = LicenseTypeEnum.Full Then
						strLicCodeFormat = "{0}{1}-{2}"
					Else
						strLicCodeFormat = "{0}{1}-0"
					End If
				Case Else
					strLicCodeFormat = "{0}{1}"
			End Select
			LicenseDetails.LockingCode = String.Format(strLicCodeFormat, FeatureCode, m_LockCode.Trim.Replace(Chr(0), ""), liCapacityCount)
			LicenseDetails.Name = GetName(FeatureCode)
			' The global copy is replaced only when the caller asks, so a check made only for
			' display leaves the active licence unchanged.
			If UpdateGlobalLicenseDetails Then GlobalLicenseDetails.Update(LicenseDetails)
		End Try
GetOut:
		Return LicenseDetails
	End Function

    ''' <summary>
    ''' The check passes when the total equals capacity and throws otherwise; it never returns
    ''' False. With capacity 1000, current 998 plus 2 passes, while 998 plus 3 gives 1001 and
    ''' throws.
    ''' </summary>
    Public Shared Function ValidateCapacity(CurrentCount As Integer, AdditionalRequired As Integer) As Boolean
        ' //Capacity // Bug 152
        m_Logger.DebugFormat("Validating license: currentCount({0}) additionalRequired({1}) capacity({2})", CurrentCount, AdditionalRequired, GlobalLicenseDetails.CapacityCount)
        If CurrentCount + AdditionalRequired > GlobalLicenseDetails.CapacityCount Then
            Throw New InvalidLicenseException(String.Format(GetScreenText("The software is licensed for {0} scale(s). You must purchase an upgrade to add more scales."), GlobalLicenseDetails.CapacityCount))
        End If
        Return True
    End Function

    ''' <summary>
    ''' The activation component's log goes under the application data folder in Logs\LAC.log. Any
    ''' error is logged and shown, never rethrown, so CheckLicense2 carries on after the wizard.
    ''' </summary>
    Public Shared Sub StartLicenseActivationWizard(ByVal FeatureCode As String, ByVal ProductVersion As String)
		Try
			Using LAC As New LAC.LicenseActivationComponent
				Dim LogFile As String = IniFile.GetAppDataFolder() & "\Logs\LAC.log"
				LAC.Start(GetName(FeatureCode), ProductVersion, FeatureCode, LogFile, 10, IsCapacity(FeatureCode), False, True, GetName(FeatureCode))
			End Using 'Protects against memory leaks
		Catch ex As Exception
			m_Logger.Error(ex)
			ABMessageBox.ShowNoTranslate(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' True only for the STD, PRO and XS_ONLY codes; Report Centre, Report Designer and any other
	''' code give False. This decides the demo capacity and the lock-code format.
	''' </summary>
	Public Shared Function IsCapacity(ByVal FeatureCode) As Boolean
		Select Case FeatureCode
			Case STR_FEATURE_CODE_STD, STR_FEATURE_CODE_PRO, STR_FEATURE_CODE_XS_ONLY
				Return True
			Case Else
				Return False
		End Select
	End Function

	''' <summary>
	''' Display name for a feature code, also passed to the activation wizard. Unmatched codes give
	''' "Unknown".
	''' </summary>
	Public Shared Function GetName(ByVal FeatureCode As String) As String
		Select Case FeatureCode
			Case STR_FEATURE_CODE_STD
				Return "MXBusiness"
			Case STR_FEATURE_CODE_PRO
				Return "MXBusiness Pro"
			Case STR_FEATURE_CODE_REPORT_CENTRE
				Return "Report Centre"
			Case STR_FEATURE_CODE_REPORT_DESIGNER
				Return "Report Designer"
			Case STR_FEATURE_CODE_XS_ONLY
				Return "MXBusiness Lite"
			Case Else
				Return "Unknown"
		End Select
	End Function
	End Class
