''' <summary>
''' Results and problem lists shared by the project, design and network-scale conversions.
''' Results are ordered from best to worst, so combining two keeps the worse one.
''' </summary>
Public Class ConversionBase

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(ConversionBase))

    Public Enum conversionResult
        Success = 0
        PartiallySuccessful = 1
        WarningsAndErrorForProjectConversion = 2
        ErrorDuringConversion = 3
        PostConversionFileHandlingFailed = 4
        ConversionFailed = 5
        PASS = Success
        FAIL = ConversionFailed
    End Enum

    Public Shared Function andConversionResult(ByVal First As conversionResult, ByVal Second As conversionResult) As conversionResult
        Return If(Second > First, Second, First)
    End Function

    ''' <summary>The problem list of one table (or design kind), created when first asked for.</summary>
    Public Shared Function getErrorListForTable(ByVal ConversionProblems As Dictionary(Of String, List(Of String)), ByVal TableName As String) As List(Of String)
        If Not ConversionProblems.ContainsKey(TableName) Then ConversionProblems.Add(TableName, New List(Of String))
        Return ConversionProblems(TableName)
    End Function

    Public Shared Sub LogConversionException(ByVal Item As String, ByVal ex As Exception, ByVal ConversionProblems As Dictionary(Of String, List(Of String)), ByVal TableName As String)
        m_Logger.Error(Item, ex)
        getErrorListForTable(ConversionProblems, TableName).Add(If(ex Is Nothing, Item, Item & ": " & ex.Message))
    End Sub

    ''' <summary>Writes the problems, table by table, to a text report; False when it cannot be written.</summary>
    Public Shared Function DumpConversionProblems(ByVal FileName As String, ByVal ConversionProblems As Dictionary(Of String, List(Of String)), ByVal Header As String, ByVal Mode As FileMode) As Boolean
        Try
            Using Writer As New StreamWriter(New FileStream(FileName, Mode, FileAccess.Write))
                If Header <> "" Then Writer.WriteLine(Header)
                For Each Table In ConversionProblems
                    Writer.WriteLine(Table.Key)
                    For Each Problem In Table.Value
                        Writer.WriteLine(vbTab & Problem)
                    Next
                Next
            End Using
            Return True
        Catch ex As Exception
            m_Logger.Error(ex)
            Return False
        End Try
    End Function

End Class
