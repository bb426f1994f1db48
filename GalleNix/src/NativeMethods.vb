Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Win32 and native library entry points used across the program, with the flags and structures
''' they need.
''' </summary>
Public NotInheritable Class NativeMethods

	''' <summary>
	''' Sequential layout gives the same field order as the Win32 RECT, so it can be passed by
	''' reference to RedrawWindow and GetWindowRect.
	''' </summary>
	<StructLayout(LayoutKind.Sequential)> _
	Public Structure RECT
		Public Left As Integer
		Public Top As Integer
		Public Right As Integer
		Public Bottom As Integer
	End Structure

	<DllImport("kernel32", EntryPoint:="Sleep")>
	Public Shared Function Sleep(ByVal dwMilliseconds As Integer) As Integer
	End Function

	''' <summary>
	''' LWA_ALPHA applies the alpha argument only after WS_EX_LAYERED has been added to the window's
	''' extended style. Do that with GetWindowLong and SetWindowLong on GWL_EXSTYLE.
	''' </summary>
	<DllImport("user32", EntryPoint:="SetLayeredWindowAttributes")>
	Public Shared Function SetLayeredWindowAttributes(ByVal hwnd As Integer, ByVal color As Integer, ByVal x As Byte, ByVal alpha As Integer) As Boolean
	End Function

	<DllImport("user32", EntryPoint:="SetWindowLong")>
	Public Shared Function SetWindowLong(ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
	End Function

	''' <summary>
	''' With GWL_EXSTYLE this reads the current extended style, so a caller can Or in WS_EX_LAYERED
	''' and write it back without losing other bits.
	''' </summary>
	<DllImport("user32", EntryPoint:="GetWindowLong")>
	Public Shared Function GetWindowLong(ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
	End Function

	''' <summary>
	''' fuRedraw takes an Or of the RDW_ constants below, for example RDW_INVALIDATE Or
	''' RDW_UPDATENOW Or RDW_ALLCHILDREN.
	''' </summary>
	<DllImport("user32", EntryPoint:="RedrawWindow")>
	Public Shared Function RedrawWindow(ByVal hwnd As IntPtr, ByRef lprcUpdate As RECT, ByVal hrgnUpdate As IntPtr, ByVal fuRedraw As Integer) As Integer
	End Function

	<DllImport("user32", EntryPoint:="GetWindowRect")>
	Public Shared Function GetWindowRect(ByVal hwnd As IntPtr, ByRef rect As RECT) As Integer
	End Function

	''' <summary>
	''' Passing HWND_TOPMOST with TOPMOST_FLAGS changes only the z-order and keeps the window's
	''' position and size. SetLastError lets Marshal.GetLastWin32Error explain a False result.
	''' </summary>
	<DllImport("user32", EntryPoint:="SetWindowPos", SetLastError:=True)>
	Public Shared Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, _
	ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, _
	ByVal cy As Integer, ByVal uFlags As UInteger) As Boolean
	End Function

	''' <summary>
	''' Either argument may be Nothing to match any class or title. IntPtr.Zero means no window was
	''' found.
	''' </summary>
	<DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)>
	Public Shared Function FindWindow(lpClassName As String, lpWindowName As String) As IntPtr

	End Function

	''' <summary>
	''' Returns the creating thread's id and writes the owning process id into lpdwProcessId.
	''' </summary>
	<DllImport("user32.dll", SetLastError:=True)>
	Public Shared Function GetWindowThreadProcessId(ByVal hwnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
	End Function

	'// Declarations
	<DllImport("MessageConvertor.dll", CallingConvention:=CallingConvention.Cdecl)> Public Shared Function DownConvert(<MarshalAs(UnmanagedType.BStr)> sIn As String, <MarshalAs(UnmanagedType.BStr)> ByRef sStatus As String) As <MarshalAs(UnmanagedType.BStr)> String
	End Function

	''' <summary>
	''' Strings travel as BSTRs in both directions with the Cdecl convention. sStatus is written
	''' back through ByRef alongside the returned string, the same as DownConvert above.
	''' </summary>
	<DllImport("MessageConvertor.dll", CallingConvention:=CallingConvention.Cdecl)> Public Shared Function UpConvert(<MarshalAs(UnmanagedType.BStr)> sIn As String, <MarshalAs(UnmanagedType.BStr)> ByRef sStatus As String) As <MarshalAs(UnmanagedType.BStr)> String
	End Function

	Public Const LWA_ALPHA As Short = &H2S
	Public Const LWA_BOTH As Short = &H3S
	Public Const WS_EX_LAYERED As Integer = &H80000
	Public Const GWL_EXSTYLE As Short = -20S

	Public Const RDW_UPDATENOW As Integer = &H100
	Public Const RDW_INVALIDATE As Integer = &H1
	Public Const RDW_ALLCHILDREN As Integer = &H80
	Public Const RDW_ERASE As Integer = &H4
	Public Const RDW_INTERNALPAINT As Integer = &H2
	Public Const RDW_VALIDATE As Integer = &H8
	Public Const RDW_NOINTERNALPAINT As Integer = &H10
	Public Const RDW_NOERASE As Integer = &H20
	Public Const RDW_NOCHILDREN As Integer = &H40
	Public Const RDW_ERASENOW As Integer = &H200
	Public Const RDW_FRAME As Integer = &H400
	Public Const RDW_NOFRAME As Integer = &H800

	Public Const HWND_DESKTOP As Integer = &H0
	''' <summary>
	''' As Integer, these are -1 and -2, the special hWndInsertAfter values for SetWindowPos.
	''' </summary>
	Public Const HWND_TOPMOST As Integer = &HFFFFFFFF
	Public Const HWND_NOTOPMOST As Integer = &HFFFFFFFE
	Public Const SWP_NOMOVE As Integer = &H2
	Public Const SWP_NOSIZE As Integer = &H1
	Public Const SWP_NOACTIVATE As Integer = &H10
	Public Const SWP_SHOWWINDOW As Integer = &H40
	''' <summary>
	''' SWP_NOMOVE Or SWP_NOSIZE gives 3.
	''' </summary>
	Public Const TOPMOST_FLAGS As Integer = SWP_NOMOVE Or SWP_NOSIZE

	Declare Function get_licenseinfov8Ext Lib "spexecv8.dll" (ByVal feature As String, ByVal reserved1 As String, ByVal reserved2 As Integer, ByVal challenge As Integer, ByRef response As Integer, ByRef lic_type As Integer, ByRef time_left As Long, ByVal LockCode As String, ByVal errorstr As String) As Integer

	''' <summary>
	''' Used by License.CheckLicense2. Declare marshals the String arguments as ANSI, and the
	''' lock-code and error buffers must be sized by the caller before the call.
	''' </summary>
	Declare Function CheckSafenetLicenseCapSA Lib "spexecv8.dll" (ByVal feature As String, ByVal reserved1 As String, ByVal reserved2 As Integer, ByVal challenge As Integer, ByVal NetworkLicense As Integer, ByRef response As Integer, ByRef lic_type As Integer, ByRef time_left As Long, ByVal LockCode As String, ByVal errorstr As String, ByRef capacity As Integer) As Integer
	<DllImport("uxtheme.dll", CharSet:=CharSet.Unicode)> _
	Public Shared Function SetWindowTheme(hWnd As IntPtr, ByVal pszSubAppName As String, ByVal pszSubIdList As String) As Integer
	End Function
	'Conversion
	Declare Function ExtSub2Legacy2 Lib ".\Drivers\MXAPI\LegacyXForm.dll" (ByVal source_buff As String, ByVal dest_buff As StringBuilder, ByVal XFormType As Integer) As Integer
	''' <summary>
	''' This and ExtSub2Legacy2 write into dest_buff, so the caller must give the StringBuilder
	''' enough capacity for the output first.
	''' </summary>
	Declare Function Legacy2ExtSub Lib ".\Drivers\MXAPI\LegacyXForm.dll" (ByVal source_buff As String, ByVal dest_buff As StringBuilder, ByVal XFormType As Integer) As Integer

	'Process token (Globals.IsProcessElevated)
	Public Const TOKEN_QUERY As Integer = &H8

	Public Enum TOKEN_INFORMATION_CLASS
		''' <summary>
		''' 20 is the Win32 TokenElevation class, the only one used with GetTokenInformation here.
		''' </summary>
		TokenElevation = 20
	End Enum

	<StructLayout(LayoutKind.Sequential)> _
	Public Structure TOKEN_ELEVATION
		''' <summary>
		''' Nonzero means the token is elevated. It is read from the buffer that GetTokenInformation
		''' fills.
		''' </summary>
		Public TokenIsElevated As Integer
	End Structure

	''' <summary>
	''' The token comes back as a SafeTokenHandle, so CloseHandle runs when that handle is disposed
	''' or finalized.
	''' </summary>
	<DllImport("advapi32", SetLastError:=True)>
	Public Shared Function OpenProcessToken(ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As UInteger, ByRef TokenHandle As SafeTokenHandle) As Boolean
	End Function

	''' <summary>
	''' TokenInformation is a caller-allocated unmanaged buffer of TokenInformationLength bytes, at
	''' least the size of TOKEN_ELEVATION. ReturnLength reports how many bytes were needed.
	''' </summary>
	<DllImport("advapi32", SetLastError:=True)>
	Public Shared Function GetTokenInformation(ByVal TokenHandle As SafeTokenHandle, ByVal TokenInformationClass As TOKEN_INFORMATION_CLASS, ByVal TokenInformation As IntPtr, ByVal TokenInformationLength As Integer, ByRef ReturnLength As Integer) As Boolean
	End Function

	<DllImport("kernel32", SetLastError:=True)>
	Friend Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
	End Function

End Class

''' <summary>A process token handle, closed with CloseHandle.</summary>
Public NotInheritable Class SafeTokenHandle
	Inherits Microsoft.Win32.SafeHandles.SafeHandleZeroOrMinusOneIsInvalid

	''' <summary>
	''' The marshaler needs this parameterless constructor to create the handle for
	''' OpenProcessToken's ByRef output. True means the handle is owned and will be released.
	''' </summary>
	Public Sub New()
		MyBase.New(True)
	End Sub

	''' <summary>
	''' SafeHandle calls this only for a handle that is neither 0 nor -1. A False result is reported
	''' as a release failure.
	''' </summary>
	Protected Overrides Function ReleaseHandle() As Boolean
		Return NativeMethods.CloseHandle(handle)
	End Function

End Class
