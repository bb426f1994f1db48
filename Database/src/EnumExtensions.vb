''' <summary>
''' Looks up localised screen text under the key TypeName.Value, such as
''' LineFeedReplacementEnum.Space.
''' </summary>
Friend Module EnumExtensions

#Region "Public Functions"

    Public Function GetEnumScreenText(Enumeration As [Enum]) As String
        Dim TextID As String = $"{Enumeration.GetType().Name}.{Enumeration}"

        Return Localisation.Translate.GetScreenText(TextID)
    End Function

#End Region

End Module
