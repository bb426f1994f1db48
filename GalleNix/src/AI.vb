' Builds one entry from an XML element by splitting its id attribute into a code and an optional
' suffix, and by turning the plus-separated data_type attribute into a list of AIDataType parts.
' The title, unit and description are copied unchanged from attributes and element text, and AIs
' creates these entries while it loads.
Imports System.ComponentModel
Imports System.Xml.Linq

Public Class AI
    Private m_ID As String
    Private m_DecimalPlaces As String
    Private m_SeqenceNumber As String
    Private m_DataTypes As BindingList(Of AIDataType)
    Private m_DataTitle As String
    Private m_Description As String
    Private m_UnitOfMeasure As String

    Sub New(AIXML As XElement)

        m_DataTypes = New BindingList(Of AIDataType)

        ' For example, "01(n)" becomes "01(n" once the parenthesis is removed, and then splits
        ' into "01" and "n". An id without "(" gives a single part.
        Dim idParts() = AIXML.@id.Replace(")", "").Split("(")

        m_ID = idParts(0)
        If idParts.Length > 1 Then
            If idParts(1) = "n" Then
                m_DecimalPlaces = 0
            ElseIf idParts(1) = "s" Then
                m_SeqenceNumber = 0
            End If
        End If

        Dim dataTypeParts() = AIXML.@data_type.Split("+")
        ' Index 0 is skipped, so for "x+n2+an..20" only "n2" and "an..20" become parts.
        For x = 1 To dataTypeParts.Length - 1
            m_DataTypes.Add(New AIDataType(dataTypeParts(x)))
        Next

        m_DataTitle = AIXML.@data_title

        m_UnitOfMeasure = AIXML.@uom
        m_Description = AIXML.Value
    End Sub

    Public ReadOnly Property ID As String
        Get
            Return m_ID
        End Get
    End Property

    Public ReadOnly Property DataTypes As BindingList(Of AIDataType)
        Get
            Return m_DataTypes
        End Get
    End Property

    Public ReadOnly Property DataTitle As String
        Get
            Return m_DataTitle
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return m_Description
        End Get
    End Property

End Class
