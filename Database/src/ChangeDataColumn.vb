' Serializable column of a queued peer change; it adds nothing to IMDbColumn, and ImportChanges
' casts every queued column to this type.
Imports System.Runtime.Serialization

<Serializable>
Public Class ChangeDataColumn
    Inherits IMDbColumn

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ColumnName As String, Value As Object, ShortName As String)
        MyBase.New(ColumnName, Value, ShortName)
    End Sub

    Public Sub New(info As SerializationInfo, context As StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
