''' <summary>
''' Table actions that code adds itself, not read from the capability file.
''' </summary>
Public Enum TableAction As Integer
    INTERNAL = 0
End Enum

''' <summary>
''' One action (command) of a table or column from the capability file: its data code and its name
''' (Read, ReadOne, Write, Update, Delete...). ActionComparer matches actions by name.
''' </summary>
<Serializable()>
Public Class MXAction
    Public Sub New(ByVal ID As Integer, ByVal Name As String)
        Me.ID = ID
        Me.Name = Name
    End Sub

    Public Property ID As Integer
    Public Property Name As String

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
