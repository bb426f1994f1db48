' Keeps the parameter definitions for one scale function, identified by FunctionTypeID.
' AddParameter is the only shown way in: it builds a ScaleFunctionParameter from its arguments and
' appends it to Parameters. It rejects a second parameter with an ID that is already in the list,
' so each ParameterID appears at most once per function.
Imports System.Data.Objects.DataClasses
Imports System.ComponentModel

Public Class ScaleFunction
    Property FunctionTypeID As Integer
    ''' <summary>
    ''' Starts as an empty list for every instance. Items keep the order in which AddParameter
    ''' appended them.
    ''' </summary>
    Property Parameters As New List(Of ScaleFunctionParameter)

    Public Sub New(FunctionTypeID As Integer)
        Me.FunctionTypeID = FunctionTypeID
    End Sub

    ''' <summary>
    ''' Arguments are passed straight through, in the same order, to the ScaleFunctionParameter
    ''' constructor; nothing here validates them. A duplicate ParameterID throws instead of
    ''' replacing the existing entry.
    ''' </summary>
    Public Sub AddParameter(ParameterID As Integer, _
                            Desc As String, _
                            ColumnShortName As String, _
                            DataType As ScaleFunctionParameter.DataTypeEnum, _
                            TableShortName As String, _
                            KeyShortName As String, _
                            Filter As String, _
                            FilterColumnShortname As String, _
                            Visible As Boolean, _
                            DefaultValue As String, _
                            Optionall As Boolean, _
                            Enumeration As Dictionary(Of String, String), _
                            Enumeration2 As Dictionary(Of String, String()))
        ' Linear scan of the existing parameters by ID. For example, adding ID 3 to a list holding
        ' IDs 1 and 3 finds one match, so the Else branch throws and the list stays unchanged.
        If (From w In Parameters Where w.ParameterID = ParameterID).Count = 0 Then
            Parameters.Add(New ScaleFunctionParameter(ParameterID, _
                                                      Desc, _
                                                      ColumnShortName, _
                                                      DataType, _
                                                      TableShortName, _
                                                      KeyShortName, _
                                                      Filter, _
                                                      FilterColumnShortname, _
                                                      Visible, _
                                                      DefaultValue, _
                                                      Optionall,
                                                      Enumeration, _
                                                      Enumeration2))
        Else
            ' This is important from the developer point of view. Make sure we veryfy that the above parameter is being added more than once, or if it's 
            ' no longer required it gets removed from the Lookup File
            Throw New ApplicationException("Parameter with ID " & ParameterID & " has already been added for this function. Please check the FunctionParameterDefinitions.xml file")
        End If
    End Sub

End Class
