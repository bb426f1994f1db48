''' <summary>
''' Represents one row of the ALERT table, built in memory or loaded from a reader over the SQL or
''' SQL_UNACKNOWLEDGED queries. The in-memory constructor logs every field at debug level and leaves
''' ID zero and Committed False. The reader constructor expects those queries' column names and
''' marks the alert Committed.
''' </summary>
Public Class MXAlert

    Public Enum AlertTypeEnum
        ApplicationError
        CommunicationsError
        LicenseError
        ' The names the callers in other parts use.
        Communications = CommunicationsError
        License = LicenseError
        InvalidLicense = LicenseError
        Exception = ApplicationError
        General = ApplicationError
        [Error] = ApplicationError
    End Enum
    Public Const SQL As String = "SELECT ID, DATE, SOURCE, TYPE, MESSAGE, ACKNOWLEDGED, ACTION, DISPLAYED, JOB_ID FROM ALERT ORDER BY ID DESC"
    Public Const SQL_UNACKNOWLEDGED As String = "SELECT ID, DATE, SOURCE, TYPE, MESSAGE, ACKNOWLEDGED, ACTION, DISPLAYED, JOB_ID FROM ALERT WHERE (ACKNOWLEDGED = 0) ORDER BY ID DESC"
    ''' <summary>
    ''' {0} is a composite-format placeholder for the alert ID.
    ''' </summary>
    Public Const SQL_BLOB As String = "SELECT BLOB FROM ALERT WHERE (ID = {0})"

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXAlert))

    Public Sub New()

    End Sub

    Public Sub New(Source As String, AlertType As AlertTypeEnum, Message As String, ActionType As GalleNix.ScheduledTask.Type, JobID As Long?)

        Me.Source = Source
        Me.AlertType = AlertType
        Me.Message = Message
        Me.ActionType = ActionType
        Me.JobID = JobID

        m_Logger.Debug("Alert details")
        m_Logger.Debug("      Source: " & Source)
        m_Logger.Debug("   AlertType: " & System.Enum.GetName(GetType(AlertTypeEnum), AlertType))
        m_Logger.Debug("     Message: " & Message)
        m_Logger.Debug("  ActionType: " & System.Enum.GetName(GetType(GalleNix.ScheduledTask.Type), ActionType))
        ' Logs the word null when there is no job, not an empty value.
        If JobID.HasValue Then
            m_Logger.Debug("       JobID: " & JobID)
        Else
            m_Logger.Debug("       JobID: null")
        End If

    End Sub

    Public Sub New(RDR As System.Data.Common.DbDataReader)

        ID = RDR("ID")
        ' DATE is turned to text and parsed with the current culture, so stored dates must match
        ' that culture's format.
        AlertDate = Date.Parse(RDR("DATE"))
        Source = RDR("SOURCE")
        AlertType = RDR("TYPE")
        Message = RDR("MESSAGE")
        ActionType = RDR("ACTION")
        Displayed = CBool(RDR("DISPLAYED"))
        ' JobID stays Nothing when JOB_ID is DBNull.
        If Not IsDBNull(RDR("JOB_ID")) Then JobID = RDR("JOB_ID")
        ' Any nonzero value, such as 1 or -1, counts as acknowledged.
        If CInt(RDR("ACKNOWLEDGED")) = 0 Then
            Acknowledged = False
        Else
            Acknowledged = True
        End If
        Committed = True

    End Sub

    Public Property Committed As Boolean
    Public Property ID As Long
    Public Property AlertDate As Date
    Public Property Source As String
    Public Property AlertType As AlertTypeEnum
    Public Property ActionType As GalleNix.ScheduledTask.Type
    Public Property Message As String
    Public Property Acknowledged As Boolean
    Public Property Displayed As Boolean
    Public Property JobID As Long?

End Class
