''' <summary>
''' Maps a totals name to a data processor and hands out fresh, initialised processors. A shared
''' dictionary holds one template instance per processor type, keyed by each one's TableName.
''' GetDataProcessor looks the name up, creates a new instance of the template's type and calls Init
''' on it with the in-memory database, so callers never share the registered instance.
''' </summary>
Public Class DataProcessorFactory

    Public Const STR_DTOT As String = "DTOT"
    Public Const STR_GTOT As String = "GTOT"
    Public Const STR_HTOT As String = "HTOT"
    Public Const STR_LGTOT As String = "LGTOT"
    Public Const STR_MCTOT As String = "MCTOT"
    Public Const STR_OTOT As String = "OTOT"
    Public Const STR_OTOTSALES As String = "OTOTSALES"
    Public Const STR_PAYMENT_TYPE_SALES As String = "PAYMENT_TYPE_SALES"
    Public Const STR_PLUTOT As String = "PLUTOT"
    Public Const STR_PRTOT As String = "PRTOT"
    Public Const STR_PTOT As String = "PTOT"
    Public Const STR_SCTOT As String = "SCTOT"
    Public Const STR_TAXTOT As String = "TAXTOT"
    Public Const STR_TRCTOT As String = "TRCTOT"
    Public Const STR_OFTOT As String = "OFTOT"
    Public Const STR_ACTOT As String = "ACTOT"
    Public Const STR_VTOT As String = "VTOT"
    Public Const STR_CNTOT As String = "CNTOT"

    ''' <summary>
    ''' This is built when the class is first used. Dictionary.Add throws on a repeated TableName,
    ''' so two processors with the same table name would stop the class from initialising.
    ''' </summary>
    Private Shared m_Processors As Dictionary(Of String, DataProcessorBase) = initProcessorList()

    'setup the list of available processors - add each new processor here
    Private Shared Function initProcessorList() As Dictionary(Of String, DataProcessorBase)
        Dim Processors As New Dictionary(Of String, DataProcessorBase)
        Dim AllProcessors As List(Of DataProcessorBase) = GetAllProcessors()
        For Each Processor As DataProcessorBase In AllProcessors
            Processors.Add(Processor.TableName, Processor)
        Next

        Return Processors
    End Function

    Public Shared Function GetDataProcessor(TotalsName As String, ByRef InMemoryDatabase As MXDatabase) As DataProcessorBase
        Dim Processor As DataProcessorBase = Nothing
        ' The lookup uses the default case-sensitive comparer. An unknown name leaves Processor as
        ' Nothing, so the method returns Nothing without calling Init.
        If m_Processors.ContainsKey(TotalsName) Then
            Processor = m_Processors(TotalsName)
        End If

        If Processor IsNot Nothing Then
            ' The stored object is only a template. A new object of the same concrete type comes
            ' from its parameterless constructor, so state set by Init never leaks between
            ' callers.
            Processor = Activator.CreateInstance(Processor.GetType)
            Processor.Init(InMemoryDatabase)
        End If
        Return Processor
    End Function

    ''' <summary>
    ''' New instances are built on each call, and a processor left out here can never be returned by
    ''' GetDataProcessor.
    ''' </summary>
    Public Shared Function GetAllProcessors() As List(Of DataProcessorBase)
        Dim Processors As New List(Of DataProcessorBase)
        With Processors
            .Add(New DTOTProcessor)
            .Add(New GTOTProcessor)
            .Add(New HTOTProcessor)
            .Add(New LGTOTProcessor)
            .Add(New PAYMENT_TYPE_SALESProcessor)
            .Add(New MCTOTProcessor)
            .Add(New OTOTProcessor)
            .Add(New OTOTSALESProcessor)
            .Add(New PLUTOTProcessor)
            .Add(New PRTOTProcessor)
            .Add(New PTOTProcessor)
            .Add(New SCTOTProcessor)
            .Add(New TAXTOTProcessor)
            .Add(New TRCTOTProcessor)
            .Add(New OFTOTProcessor)
            .Add(New ACTOTProcessor)
            .Add(New VTOTProcessor)
            .Add(New CNTOTProcessor)
        End With
        Return Processors
    End Function

End Class
