Imports System.IO

''' <summary>
''' The installation's settings file, MXBusiness.ini beside this library ("Name=Value" lines; lines
''' starting with ";" or "[" are skipped): the short and long instance names of this installation
''' and the program version. The data folders of an instance are named after its long name.
''' </summary>
Public Class IniFile

    Private Const STR_INI_FILENAME As String = "MXBusiness.ini"

    Private Shared m_Values As Dictionary(Of String, String)

    Public Shared Function GetShortInstanceName() As String
        Return GetValue("ShortInstanceName")
    End Function

    Public Shared Function GetLongInstanceName() As String
        Return GetValue("LongInstanceName")
    End Function

    Public Shared Function GetVersion() As String
        Return GetValue("Version")
    End Function

    ''' <summary>
    ''' The folder shared by all instances, ending with a separator: {CommonAppData}\DormeTo\MXBusiness\
    ''' </summary>
    Public Shared Function GetAppDataFolderWithoutInstanceName() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DormeTo", "MXBusiness") & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' This instance's data folder, without a trailing separator: {CommonAppData}\DormeTo\MXBusiness\{LongInstanceName}
    ''' </summary>
    Public Shared Function GetAppDataFolder() As String
        Return GetAppDataFolderWithoutInstanceName() & GetLongInstanceName()
    End Function

    ''' <summary>
    ''' Reads the file once; a name that is missing from it throws.
    ''' </summary>
    Private Shared Function GetValue(Name As String) As String
        If m_Values Is Nothing Then
            Dim Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each Line As String In File.ReadAllLines(Path.Combine(Globals.ApplicationLocation, STR_INI_FILENAME))
                Dim Separator As Integer = Line.IndexOf("="c)
                If Separator > 0 AndAlso Not Line.StartsWith(";") AndAlso Not Line.StartsWith("[") Then
                    Values(Line.Substring(0, Separator).Trim()) = Line.Substring(Separator + 1).Trim()
                End If
            Next
            m_Values = Values
        End If

        Dim Value As String = Nothing
        If Not m_Values.TryGetValue(Name, Value) Then
            Throw New InvalidDataException(String.Format("{0} has no value for {1}", STR_INI_FILENAME, Name))
        End If
        Return Value
    End Function

End Class
