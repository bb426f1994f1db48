' Adds Trace-level logging to log4net's ILog as extension methods: two formatting overloads and
' two message overloads. Each call first checks IsTraceEnabled and then logs through the wrapped
' logger. It passes this module's type as the stack boundary so the caller's location is found.
Imports System.Reflection
Imports System.Globalization
Imports log4net.Util

Public Module ILogExtensions

    ''' <summary>
    ''' IsTraceEnabled asks this module's own logger whether Trace is enabled, not the logger a
    ''' caller passes in.
    ''' </summary>
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub TraceFormat(log As log4net.ILog, [format] As String, ByVal ParamArray args As Object())
        If IsTraceEnabled Then
            ' SystemStringFormat holds the format and arguments and formats them with the
            ' invariant culture when the message is rendered.
            log.Logger.Log(MethodBase.GetCurrentMethod().DeclaringType, log4net.Core.Level.[Trace], New SystemStringFormat(CultureInfo.InvariantCulture, [format], args), Nothing)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub TraceFormat(log As log4net.ILog, provider As IFormatProvider, [format] As String, ByVal ParamArray args As Object())
        If IsTraceEnabled Then
            log.Logger.Log(MethodBase.GetCurrentMethod().DeclaringType, log4net.Core.Level.[Trace], New SystemStringFormat(provider, [format], args), Nothing)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Trace(log As log4net.ILog, message As Object, exception As Exception)
        If IsTraceEnabled Then
            log.Logger.Log(MethodBase.GetCurrentMethod().DeclaringType, log4net.Core.Level.[Trace], message, exception)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Trace(log As log4net.ILog, message As Object)
        If IsTraceEnabled Then
            log.Logger.Log(MethodBase.GetCurrentMethod().DeclaringType, log4net.Core.Level.[Trace], message, Nothing)
        End If
    End Sub

    Public ReadOnly Property IsTraceEnabled As Boolean
        Get
            Return log.Logger.IsEnabledFor(log4net.Core.Level.[Trace])
        End Get
    End Property
End Module
