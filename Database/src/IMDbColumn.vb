' Serializable name/value pair for one table column, carrying long name, short name, value and a
' writable flag through custom ISerializable entries.
Imports System.Runtime.Serialization

<Serializable>
Public Class IMDbColumn
    Implements ISerializable

    Public Sub New()

    End Sub

    Public Sub New(ColumnName As String, Value As Object, ShortName As String)
        Me.ColumnName = ColumnName
        Me.Value = Value
        Me.ShortName = ShortName
    End Sub

    ''' <summary>
    ''' Reads the four entries that GetObjectData writes; GetBoolean throws if IsWritable is absent.
    ''' </summary>
    Public Sub New(info As SerializationInfo, context As StreamingContext)
        ColumnName = info.GetValue("ColumnName", GetType(String))
        Value = info.GetValue("Value", GetType(Object))
        ShortName = info.GetValue("ShortName", GetType(String))
        IsWritable = info.GetBoolean("IsWritable")
    End Sub

    ''' <summary>
    ''' For example, column NAME holding "Milk" prints "NAME = Milk".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return $"{ColumnName} = {Value}"
    End Function

    ''' <summary>
    ''' Value is stored as Object, so its runtime type must itself be serializable.
    ''' </summary>
    Public Overloads Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
        info.AddValue("ColumnName", ColumnName, GetType(String))
        info.AddValue("Value", Value, GetType(Object))
        info.AddValue("ShortName", ShortName, GetType(String))
        info.AddValue("IsWritable", IsWritable)
    End Sub

    Public Property ColumnName As String
    Public Property Value As Object
    Public Property ShortName As String
    ''' <summary>
    ''' True when the scale lets this field be written (its column has a Write action).
    ''' </summary>
    Public Property IsWritable As Boolean

    Public Enum ColumnTypeEnum
        [String]
        Other
    End Enum

    ''' <summary>
    ''' String for a column holding text, Other for any other value.
    ''' </summary>
    Public ReadOnly Property ColumnType As ColumnTypeEnum
        Get
            ' Decided by the runtime type of Value, so Nothing or DBNull gives Other.
            Return If(TypeOf Value Is String, ColumnTypeEnum.String, ColumnTypeEnum.Other)
        End Get
    End Property

End Class
