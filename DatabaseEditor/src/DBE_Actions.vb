''' <summary>Database editor actions run outside the editors.</summary>
Public NotInheritable Class DBE_Actions

    ''' <summary>
    ''' Converts the networked scales of the type and version that the capability file describes
    ''' ("Type_Version.xml") to the version of the open project database.
    ''' </summary>
    Public Shared Sub ConvertNetworkScales(ByVal CapabilityFullFilename As String)
        Dim Name As String = Path.GetFileNameWithoutExtension(CapabilityFullFilename)
        Dim Split As Integer = Name.LastIndexOf("_"c)
        Dim SourceType As String = Name.Substring(0, Math.Max(Split, 0))
        Dim SourceVersion As String = Name.Substring(Split + 1)
        Dim DB As MXDatabase = Common.DB
        For Each NS As NetworkScale In SQLCEDatabaseFunctions.GetNetworkScales(False, False)
            If String.Equals(NS.NetworkType, SourceType, StringComparison.OrdinalIgnoreCase) AndAlso NS.NetworkVersion = SourceVersion Then
                NS.NetworkVersion = DB.Version
                SQLCEDatabaseFunctions.AddOrUpdateNetworkScale(NS, False, DB)
            End If
        Next
    End Sub

End Class
