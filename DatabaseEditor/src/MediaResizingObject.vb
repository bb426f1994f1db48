''' <summary>What the editors need from the host program to resize media for a scale and to lock MXBusiness while they do.</summary>
Public Interface MediaResizingObject
    Function ResizeMedia(ByVal FileName As String, ByVal MediaUsage As GalrorenCol.MediaUsageEnum, ByVal ScaleType As String) As String
    Sub SetMXBusinessState(ByVal BusyState As Boolean)
End Interface
