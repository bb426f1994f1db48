' Describes one parameter of a scale function: its ID, description, column, table, key and filter
' short names, data type, visibility, default value and the Optionall flag, plus two optional
' lookup dictionaries. The constructor only copies its arguments into the matching properties, so
' any rules about which fields go together belong to the callers.
Imports System.Data.Objects.DataClasses
Imports System.ComponentModel

Public Class ScaleFunctionParameter
    ''' <summary>
    ''' Every member has an explicit value, so reordering or inserting members does not change the
    ''' integer already assigned to an existing member.
    ''' </summary>
    Public Enum DataTypeEnum
        IMDb = 0
        FileURL = 1
        FilePath = 2
        IPAddressWithPort = 3
        KeyboardDesign = 4
        Keyboard = 5
        Enumeration = 6
        OtherData = 7
        Enumeration2 = 8
        MenuSecurity = 9
    End Enum

    Property ParameterID As Integer
    Property Desc As String
    Property ColumnShortName As String
    Property DataType As DataTypeEnum
    Property TableShortName As String
    Property KeyShortName As String
    Property Filter As String
    Property FilterColumnShortname As String
    Property Visible As Boolean
    Property DefaultValue As String
    Property Optionall As Boolean

    ''' <summary>
    ''' Holds the reference it was given, which may be Nothing, so changes made to the caller's
    ''' dictionary are seen here.
    ''' </summary>
    Property Enumeration As Dictionary(Of String, String)
    ''' <summary>
    ''' Like Enumeration, but each key maps to an array of strings rather than to a single string.
    ''' </summary>
    Property Enumeration2 As Dictionary(Of String, String())

    ''' <summary>
    ''' Each argument goes to the property of the same name without checks. Optionall is assigned
    ''' last, but order does not matter because these are plain auto-properties.
    ''' </summary>
    Public Sub New(ParameterID As Integer, _
                   Desc As String, _
                   ColumnShortName As String, _
                   DataType As DataTypeEnum, _
                   TableShortName As String, _
                   KeyShortName As String, _
                   Filter As String, _
                   FilterColumnShortname As String, _
                   Visible As Boolean, _
                   DefaultValue As String, _
                   Optionall As Boolean, _
                   Enumeration As Dictionary(Of String, String), _
                   Enumeration2 As Dictionary(Of String, String()))
        Me.ParameterID = ParameterID
        Me.Desc = Desc
        Me.ColumnShortName = ColumnShortName
        Me.DataType = DataType
        Me.TableShortName = TableShortName
        Me.KeyShortName = KeyShortName
        Me.Filter = Filter
        Me.FilterColumnShortname = FilterColumnShortname
        Me.Visible = Visible
        Me.DefaultValue = DefaultValue
        Me.Enumeration = Enumeration
        Me.Enumeration2 = Enumeration2
        Me.Optionall = Optionall
    End Sub

End Class
