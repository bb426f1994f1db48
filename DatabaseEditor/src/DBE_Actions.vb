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

    ''' <summary>
    ''' Converts a project database to another scale capability: a new database (FileName) of the
    ''' target capability, optionally with its default data, takes every table of the source that
    ''' the target also has, row by row; what does not fit is written to the report.
    ''' </summary>
    Public Shared Function Convert(ByVal Source As MXDatabase, ByVal CapabilityFileName As String, ByVal FileName As String, ByVal LoadDefaultData As Boolean, ByVal ReportFileName As String) As ConversionBase.conversionResult
        Dim Problems As New Dictionary(Of String, List(Of String))
        Try
            Dim Target As New MXDatabase(FileName, True, CapabilityFileName, LoadDefaultData)
            For Each Table As MXTable In Source.Tables
                Dim Into As MXTable = Target.GetTableByShortName(Table.ShortName)
                If Into Is Nothing Then
                    If Table.Rows.Count > 0 Then ConversionBase.getErrorListForTable(Problems, Table.ShortName).Add("The target scale has no such table; its records were not converted")
                Else
                    Dim TableProblems As New List(Of String)
                    Into.ImportTable(Table, TableProblems)
                    If TableProblems.Count > 0 Then ConversionBase.getErrorListForTable(Problems, Table.ShortName).AddRange(TableProblems)
                End If
            Next
            Target.Save(False)
        Catch ex As Exception
            ConversionBase.LogConversionException("Database conversion failed", ex, Problems, "Database")
            ConversionBase.DumpConversionProblems(ReportFileName, Problems, "Database", FileMode.Append)
            Return ConversionBase.conversionResult.ConversionFailed
        End Try
        If Problems.Count = 0 Then Return ConversionBase.conversionResult.Success
        ConversionBase.DumpConversionProblems(ReportFileName, Problems, "Database", FileMode.Append)
        Return ConversionBase.conversionResult.PartiallySuccessful
    End Function

End Class
