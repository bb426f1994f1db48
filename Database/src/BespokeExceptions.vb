''' <summary>
''' Exception class for when a capability file is not found
''' </summary>
<Serializable()> _
Public Class CapabilityNotFoundException
    Inherits ApplicationException

    ''' <summary>
    ''' Key under which the filename is stored in Exception.Data. Only the (message, Filename)
    ''' constructor sets it, so check for it before reading.
    ''' </summary>
    Public Const STR_DATAITEMKEY_FILENAME = "FILENAME"

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String, ByVal Filename As String)
        MyBase.New(message)
        Me.Data.Add(STR_DATAITEMKEY_FILENAME, Filename)
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    ''' <summary>
    ''' The serialization constructor lets the Serializable exception be rebuilt when
    ''' deserialized. The other exception types below keep the same pattern.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when database failes to save
''' </summary>
<Serializable()> _
Public Class DatabaseFailedToSaveException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for a Duplicate PLU
''' </summary>
<Serializable()> _
Public Class DuplicateIDException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for a Duplicate Scale Address
''' </summary>
<Serializable()> _
Public Class DuplicateScaleAddressException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class

''' <summary>
''' Exception class for when keyboard loading failed
''' </summary>
<Serializable()> _
Public Class FailedToLoadKeyboardsException
    Inherits ApplicationException

    ''' <summary>
    ''' Translated once, when the type is first used, so this default text stays in the language
    ''' active at that moment.
    ''' </summary>
    Private Shared ReadOnly STR_MESSAGE As String = Localisation.Translate.GetScreenText("Failed To Load Keyboards Exception")

    ''' <summary>
    ''' Only this constructor and New(innerException) use the translated default message.
    ''' </summary>
    Public Sub New()
        MyBase.New(STR_MESSAGE)
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    ''' <summary>
    ''' Keeps the default message while still attaching the underlying cause.
    ''' </summary>
    Public Sub New(ByVal innerException As Exception)
        MyBase.New(STR_MESSAGE, innerException)
    End Sub

End Class

''' <summary>
''' Exception class for when database schema version is no longer compatible with application
''' Or, the schema has not been applied at all so there is not version information
''' </summary>
<Serializable()> _
Public Class IncompatibleDatabaseSchemaException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when no scales exist on the network
''' </summary>
<Serializable()> _
Public Class NoScalesDefinedException
    Inherits ApplicationException

    Public Sub New()
        ' The default text is translated on every construction, unlike the shared message in
        ' FailedToLoadKeyboardsException.
        MyBase.New(Localisation.Translate.GetScreenText("No scales have been defined. Please go to the network centre and create one or more scales."))
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when Totals is selected and no Scales exist on the network
''' </summary>
<Serializable()> _
Public Class NoScalesDefinedForTotalsException
    Inherits ApplicationException

    Public Sub New()
        ' This default applies whenever no message is supplied.
        MyBase.New(Localisation.Translate.GetScreenText("Scales have been defined but none have been enabled to allow communications and/or Totals Collection. Please go to the network centre and enable the required scale(s)."))
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when no scales are enabled to allow comms
''' </summary>
<Serializable()> _
Public Class NoScalesEnabledException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New(Localisation.Translate.GetScreenText("Scales have been defined but have not been enabled for communications. Please go to the network centre and enable the required scale(s)."))
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when no scales exist on the network matching the current project
''' </summary>
<Serializable()> _
Public Class NoScalesMatchingProjectException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New(Localisation.Translate.GetScreenText("No scales have been defined which match the project. Please go to the network centre and create one or more scales."))
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when a class has not been Initialised!
''' </summary>
<Serializable()> _
Public Class NotInitialisedException
    Inherits Exception

    Public Sub New()
        ' Only the parameterless constructor builds the message from the stack.
        MyBase.New(GetMessage())
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Private Shared Function GetMessage() As String

        ' Get the name of the Class which called this
        Dim st As New StackTrace

        ' Frame 0 is GetMessage, frame 1 is this constructor, and frame 2 is the method that
        ' threw. A throw in LoggedInUserRights.IsSecuredFunctionAllowed therefore names
        ' "LoggedInUserRights". Calling New() through another constructor would shift the
        ' frames.
        Dim ClassName As String = st.GetFrame(2).GetMethod().DeclaringType.Name

        ' Create the default message
        Return String.Format("The class {0} has not been initialised. Call it's init method before attempting to make use of it.", ClassName)

    End Function

End Class

''' <summary>
''' Exception class for when a setting does not exist in the database
''' </summary>
<Serializable()> _
Public Class SettingDoesNotExistException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when a table does not exist in the DB
''' </summary>
<Serializable()> _
Public Class TableDoesNotExistException
    Inherits Exception

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class

''' <summary>
''' Exception class for when totals collection has been disabled for the system
''' </summary>
<Serializable()> _
Public Class TotalsCollectionDisabledException
    Inherits ApplicationException

    Public Sub New()
        ' This default message is not passed through translation, unlike the other default
        ' messages here.
        MyBase.New("Totals collection has been disabled for the system")
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class

''' <summary>
''' Exception class for when totals already exist within specified total tables
''' </summary>
<Serializable()> _
Public Class TotalsExistException
    Inherits Exception

    ''' <summary>
    ''' This is the only public constructor. The table, row count and date range are kept as
    ''' properties, so a caller can report what already exists without parsing Message.
    ''' </summary>
    Public Sub New(ByVal Message As String, ByVal TableName As String, ByVal RowCount As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
        MyBase.New(Message)
        Me.TableName = TableName
        Me.RowCount = RowCount
        Me.StartDate = StartDate
        Me.EndDate = EndDate
    End Sub

    Public Property TableName As String

    Public Property RowCount As Integer

    Public Property StartDate As Date

    Public Property EndDate As Date

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        Me.TableName = info.GetString("TableName")
        Me.RowCount = info.GetInt32("RowCount")
        Me.StartDate = info.GetDateTime("StartDate")
        Me.EndDate = info.GetDateTime("EndDate")
    End Sub

    Public Overrides Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.GetObjectData(info, context)
        info.AddValue("TableName", Me.TableName)
        info.AddValue("RowCount", Me.RowCount)
        info.AddValue("StartDate", Me.StartDate)
        info.AddValue("EndDate", Me.EndDate)
    End Sub

End Class

''' <summary>
''' Exception class for when an existing scale type or version is not supported
''' </summary>
<Serializable()> _
Public Class UnsupportedScaleException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    Public Sub New(ByVal scale As String, ByVal version As String)
        ' The template is translated first and then formatted, so a translation must keep {0}
        ' and {1}. For example, scale "A" and version "2" give "Existing scale type='A'
        ' version='2' is not supported."
        Me.New(String.Format(Localisation.Translate.GetScreenText("Existing scale type='{0}' version='{1}' is not supported."), scale, version))
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class

''' <summary>
''' Exception class for when a user has not been assigned a role.
''' </summary>
<Serializable()> _
Public Class UserHasNoRoleException
    Inherits ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class
