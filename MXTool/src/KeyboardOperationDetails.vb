''' <summary>
''' Records the result of looking up one keyboard operation: its numeric ID, name, table name and
''' how many reference attributes it carries. The constructor fixes the values and exposes them only
''' through read-only properties, so an instance cannot change once built.
''' </summary>
Public Class KeyboardOperationDetails
    Private m_OperationID As Integer
    Private m_OperationName As String
    Private m_ReferenceCount As Integer

    Private m_TableName As String
    Public ReadOnly Property OperationID As Integer
        Get
            Return m_OperationID
        End Get
    End Property


    Public ReadOnly Property OperationName As String
        Get
            Return m_OperationName
        End Get
    End Property

    ''' <summary>
    ''' KeyboardOperations.GetOperationName fills this with 0, 1 or 2.
    ''' </summary>
    Public ReadOnly Property ReferenceCount As Integer
        Get
            Return m_ReferenceCount
        End Get
    End Property
    Public ReadOnly Property TableName As String
        Get
            Return m_TableName
        End Get
    End Property

    Public Sub New(OperationID As Integer, OperationName As String, ReferenceCount As Integer, TableName As String)
        Me.m_OperationID = OperationID
        Me.m_OperationName = OperationName
        Me.m_ReferenceCount = ReferenceCount
        Me.m_TableName = TableName
    End Sub
End Class
