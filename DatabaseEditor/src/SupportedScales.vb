''' <summary>One supported scale type and version, as listed in Scales\SupportedScales.xml.</summary>
Public Class Scale
    Public Property Type As String
    ''' <summary>The name the type's capability files begin with ("Alias_Version.xml").</summary>
    Public Property TypeAlias As String
    Public Property Version As String
    Public Property DisplayVersion As String
    Public Property LegacyVersion As String
    Public Property Supported As Boolean
    Public Property ConversionOnly As Boolean
    Public Property SortOrder As Integer
    ''' <summary>The version in the names of the keyboard and label designer capability files.</summary>
    Public Property KeyboardVersion As String
    Public Property LabelVersion As String

    ''' <summary>The first two parts of the version run together: "9.1.0.0" gives "91".</summary>
    Public ReadOnly Property MajorVersion As String
        Get
            Return String.Concat(Version.Split("."c).Take(2))
        End Get
    End Property
End Class

''' <summary>The scale types and versions MXBusiness supports, read once from the application's Scales folder.</summary>
Public NotInheritable Class SupportedScales

    Private Shared m_Scales As List(Of Scale)

    Public Shared ReadOnly Property Scale As List(Of Scale)
        Get
            If m_Scales Is Nothing Then
                Dim File As String = Path.Combine(Path.GetDirectoryName(GetType(SupportedScales).Assembly.Location), "Scales", "SupportedScales.xml")
                m_Scales = (From s In XDocument.Load(File).Root.Elements("scale")
                            Select New Scale With {.Type = s.@type, .TypeAlias = s.@alias, .Version = s.@version, .DisplayVersion = s.@display_version,
                                .LegacyVersion = s.@legacy_version, .Supported = CBool(s.@supported), .ConversionOnly = CBool(s.@conversion_only),
                                .SortOrder = CInt(s.@sort_order), .KeyboardVersion = If(s.@keyboard_version, s.@display_version),
                                .LabelVersion = If(s.@label_version, s.@display_version)}).ToList()
            End If
            Return m_Scales
        End Get
    End Property

    ''' <summary>Reads the list again from the file.</summary>
    Public Shared Function GetScales() As List(Of Scale)
        m_Scales = Nothing
        Return Scale
    End Function

    ''' <summary>The version a display version stands for; the display version itself when none is listed.</summary>
    Public Shared Function GetVersion(ByVal ScaleType As String, ByVal DisplayVersion As String) As String
        Dim Found As Scale = Find(ScaleType, Function(s) s.DisplayVersion = DisplayVersion)
        Return If(Found Is Nothing, DisplayVersion, Found.Version)
    End Function

    ''' <summary>The display version of a version (current or legacy); the version itself when none is listed.</summary>
    Public Shared Function GetDisplayVersion(ByVal ScaleType As String, ByVal Version As String) As String
        Dim Found As Scale = If(Find(ScaleType, Function(s) s.Version = Version), Find(ScaleType, Function(s) s.LegacyVersion = Version))
        Return If(Found Is Nothing, Version, Found.DisplayVersion)
    End Function

    Public Shared Function GetAliasBasedOnScaleType(ByVal ScaleType As String) As String
        Dim Found As Scale = Find(ScaleType, Function(s) True)
        Return If(Found Is Nothing, ScaleType, Found.TypeAlias)
    End Function

    Private Shared Function Find(ByVal ScaleType As String, ByVal Match As Func(Of Scale, Boolean)) As Scale
        Return Scale.FirstOrDefault(Function(s) String.Equals(s.Type, ScaleType, StringComparison.OrdinalIgnoreCase) AndAlso Match(s))
    End Function

End Class
