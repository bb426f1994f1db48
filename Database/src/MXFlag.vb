' Holds a read-only identifier and name, with the name optionally run once through the
' localisation lookup at construction.
Option Explicit On
Option Strict On

Imports Localisation

Public Class MXFlag

#Region "Constructor"

  ''' <summary>
  ''' Always throws, so every flag needs an ID and a name.
  ''' </summary>
  Public Sub New()
    Throw New NotImplementedException("Do not use")
  End Sub

  Public Sub New(ByVal ID As Object, ByVal Name As String, ByVal Translate As Boolean)
    m_ID = ID
    If Translate Then
      m_Name = Localisation.Translate.GetDataText(Name)
    Else
      m_Name = Name
    End If
  End Sub

#End Region

#Region "Properties"

  ''' <summary>
  ''' Typed as Object, so any key type can identify a flag.
  ''' </summary>
  Private ReadOnly m_ID As Object

  Private ReadOnly m_Name As String

  ReadOnly Property ID As Object
    Get
      Return m_ID
    End Get
  End Property

  ReadOnly Property Name As String
    Get
      Return m_Name
    End Get
  End Property

#End Region

End Class
