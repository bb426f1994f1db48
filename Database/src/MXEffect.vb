' Pairs one effect kind, fixed at construction, with a bindable list of flags that callers fill
' through Settings; the list object itself is never replaced.
Option Explicit On
Option Strict On

Public Class MXEffect

#Region "Enums"

  Public Enum EffectEnum
    CopyTo
  End Enum

#End Region

#Region "Constructor"

  ''' <summary>
  ''' Always throws, so every instance must be built with an effect.
  ''' </summary>
  Public Sub New()
    Throw New NotImplementedException("Do not use")
  End Sub

  Public Sub New(ByVal Effect As EffectEnum)
    m_Effect = Effect
  End Sub

#End Region

#Region "Properties"

  Private ReadOnly m_Settings As New System.ComponentModel.BindingList(Of MXFlag)

  Private m_Effect As EffectEnum

  ReadOnly Property Effect As EffectEnum
    Get
      Return m_Effect
    End Get
  End Property

  ReadOnly Property Settings As System.ComponentModel.BindingList(Of MXFlag)
    Get
      Return m_Settings
    End Get
  End Property

#End Region

End Class
