Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Win32 shell and GDI entry points used by the fix.
''' </summary>
Public NotInheritable Class NativeMethods
    ''' <summary>
    ''' Gets the path of a folder identified by a CSIDL value.
    ''' </summary>
    ''' <param name="hwndOwner">A handle to the owner window.</param>
    ''' <param name="nFolder">The location of the folder to be located.</param>
    ''' <param name="hToken">An access token for a specific user. If access 
    ''' token simulation is not required, set to IntPtr.Zero.</param>
    ''' <param name="dwFlags">Return flags.</param>
    ''' <param name="pszPath">[ref]For output the folder path is copied to this stringbuilder.
    ''' This must be preallocated to MAX_FOLDERPATH in length.</param>
    <DllImport("shell32.dll", EntryPoint:="SHGetFolderPath")> _
    Public Shared Function SHGetFolderPath(ByVal hwndOwner As IntPtr, ByVal nFolder As Int32, ByVal hToken As IntPtr, ByVal dwFlags As Int32, ByVal pszPath As StringBuilder) As Int32
    End Function

    ''' <summary>
    ''' CSIDL_FONTS, the machine-wide Fonts folder.
    ''' </summary>
    Public Const FONTS_FOLDER As Int32 = 20
    Public Const S_OK As Int32 = 0
    ''' <summary>
    ''' SHGetFolderPath returns S_FALSE when the folder ID is valid but the folder does not exist.
    ''' </summary>
    Public Const S_FALSE As Int32 = 1
    ''' <summary>
    ''' HRESULT 0x80070057 read as a signed Int32.
    ''' </summary>
    Public Const E_INVALIDARG As Int32 = -2147024809


    <DllImport("gdi32", EntryPoint:="AddFontResource")> _
    Public Shared Function AddFontResourceA(ByVal lpFileName As String) As Int32
        ' Return type int
    End Function

    ''' <summary>
    ''' No A/W suffix is given, so with the default ANSI charset the runtime binds the ANSI export.
    ''' It returns zero on failure.
    ''' </summary>
    <DllImport("gdi32", EntryPoint:="RemoveFontResource")> _
    Public Shared Function RemoveFontResourceA(ByVal lpFileName As String) As Int32
        ' Return type int
    End Function
End Class
