' Holds everything a project backup needs in one object, so the whole set can be passed as a
' single state argument to the code doing the work. The constructor fills every property except
' Success, which stays False until set.
Imports Database
Imports GalleNix

Public Class BackupProjectThreadStateObject
    Public Sub New(project As Project, ParentWindow As IWin32Window, WaitDialog As DialogPleaseWait, Filename As String, IncludeMedia As Boolean, ShowPrompts As Boolean, ReOpen As Boolean, ExportMXi As Boolean, Existing As Boolean)
        Me.Project = project
        Me.ParentWindow = ParentWindow
        Me.WaitDialog = WaitDialog
        Me.Filename = Filename
        Me.IncludeMedia = IncludeMedia
        Me.ShowPrompts = ShowPrompts
        Me.ReOpen = ReOpen
        Me.ExportMXi = ExportMXi
        Me.Existing = Existing
    End Sub

    Public Property Project As Project
    Public Property ParentWindow As IWin32Window
    Public Property WaitDialog As DialogPleaseWait
    Public Property Filename As String
    Public Property IncludeMedia As Boolean
    Public Property ShowPrompts As Boolean
    Public Property ReOpen As Boolean
    Public Property ExportMXi As Boolean
    Public Property Existing As Boolean
    ''' <summary>
    ''' The constructor leaves this one alone, so it reads False until the work reports an outcome.
    ''' </summary>
    Public Property Success As Boolean
End Class
