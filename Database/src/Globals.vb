' Process-wide application paths, a loading flag, the exception dialog that Common.Init creates,
' and a substring helper.
Option Strict On
Option Explicit On

Imports System.IO

Friend Module Globals

#Region "Public Shared Field"

    Public ApplicationLocation As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    Public ApplicationDataLocation As String = GalleNix.IniFile.GetAppDataFolder 'Prog Data Folder
    Public IsLoading As Boolean

#End Region

#Region "Set up exception handling"

    Friend Dialog_Exception As GalleNix.DialogException

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Clamps only the length: when StartIndex plus Length passes the end, the rest from StartIndex
    ''' is returned, so ("abcdef", 4, 5) gives "ef"; a StartIndex past the end still throws.
    ''' </summary>
    Public Function SafeSubstring(ByVal AString As String, ByVal StartIndex As Integer, ByVal Length As Integer) As String

        If (StartIndex + Length) > AString.Length Then
            Return AString.Substring(StartIndex)
        End If

        Return AString.Substring(StartIndex, Length)

    End Function

#End Region

End Module
