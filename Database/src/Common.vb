' Shared setup and error helpers for the database layer. Init creates the shared exception dialog,
' then loads the connection configuration, and rethrows any failure. CurrentDatabase holds the
' open database that other code reads, such as EditorManager.
Option Strict On
Option Explicit On

Imports log4net

Public Class Common
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(Convert.ToString(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType))

#Region "Shared Properties"

    Public Shared Property AllowSecondaryDataEditing() As Boolean = True
    Public Shared Property CurrentDatabase() As MXDatabase

#End Region

#Region "Shared Methods"


    Public Shared Sub Init()
        Try
            'Set up exception handling
            Globals.Dialog_Exception = New GalleNix.DialogException

            SQLCEDatabaseFunctions.LoadConnectionConfiguration()

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Returns Nothing for a null or empty collection. Otherwise each exception is logged, and its
    ''' message is added on its own line after the optional message. The first exception becomes the
    ''' inner one, so "Save failed" with A and B gives three lines and inner A.
    ''' </summary>
    Public Shared Function rollupExceptions(ByVal message As String, ByVal exceptions As ICollection(Of Exception)) As Exception
        If exceptions Is Nothing OrElse exceptions.Count <= 0 Then
            Return Nothing
        End If
        Dim sb As New Text.StringBuilder
        If Not String.IsNullOrEmpty(message) Then
            sb.AppendLine(message)
        End If
        Dim fistException As Exception = Nothing
        For Each exp As Exception In exceptions
            If fistException Is Nothing Then
                fistException = exp
            End If
            m_Logger.Error(exp)
            sb.AppendLine(exp.Message)
        Next
        Return New ApplicationException(sb.ToString, fistException)
    End Function


    Public Shared Sub rollupAndThrowExceptions(ByVal message As String, ByVal exceptions As ICollection(Of Exception))
        Dim ex As Exception = rollupExceptions(message, exceptions)
        If ex IsNot Nothing Then
            Throw ex
        End If
    End Sub


#End Region

End Class
