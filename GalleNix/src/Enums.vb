' Defines an exception type for license failures and a small holder pairing a busy flag with a
' ScheduledTask.Type; neither type references the other.
Imports Localisation

<Serializable>
Public Class InvalidLicenseException
    Inherits ApplicationException

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    ''' <summary>
    ''' This serialization constructor hands the stored state to the base class so the exception can
    ''' be rebuilt when deserialized.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

Public Class IsBusy
    Public j As Boolean = False
    Public TaskType As ScheduledTask.Type = ScheduledTask.Type.None

    Public Sub New()

    End Sub

    ''' <summary>
    ''' j takes the IsBusy argument; the parameterless constructor leaves it False with TaskType
    ''' None.
    ''' </summary>
    Public Sub New(ByVal IsBusy As Boolean, ByVal TaskType As ScheduledTask.Type)
        j = IsBusy
        Me.TaskType = TaskType
    End Sub

End Class
