' Bundles the choices for creating a new project, together with the wait dialog to show meanwhile,
' into one object that can be handed to work running elsewhere.
Imports Database
Imports Globals
Imports GalleNix
Imports GalleNix.LabelDesigner


Public Class CreateProjectThreadStateObject
    ''' <summary>
    ''' Leaves every property at its default (Nothing for the strings and the dialog, False for
    ''' LoadDataDefaults), so callers can set them one by one instead.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(WaitDialog As DialogPleaseWait,
                    ScaleType As String,
                    Version As String,
                    LoadDataDefaults As Boolean,
                    MXiCategory As String,
                    CustomerName As String,
                    ProjectName As String)
        Me.WaitDialog = WaitDialog
        Me.ScaleType = ScaleType
        Me.Version = Version
        Me.LoadDataDefaults = LoadDataDefaults
        Me.MXiCategory = MXiCategory
        Me.CustomerName = CustomerName
        Me.ProjectName = ProjectName
    End Sub

    Public Property WaitDialog As DialogPleaseWait
    Public Property ScaleType As String
    Public Property Version As String
    Public Property LoadDataDefaults As Boolean
    Public Property MXiCategory As String
    Public Property CustomerName As String
    Public Property ProjectName As String
End Class
