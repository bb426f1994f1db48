''' <summary>
''' Groups three enums that name the kinds of scheduled job, their run intervals starting at Daily =
''' 1, and run outcomes; it holds no state.
''' </summary>
Public Class ScheduledTask
    Public Enum Type
        None
        CollectTotals
        BackupDatabase
        DeleteAcknowledgedJobs
        DetectScales
        SendChanges
        PingScales
        CheckCapacity
    End Enum

  Public Enum Interval
    Daily = 1
    Hourly
    Minutes30
    Minutes15
  End Enum

  Public Enum Result
    None
    Success
    Errors
  End Enum

End Class
