' Declares the delegate shapes and an enum used by the DataSet-derived database class for change,
' save and design-deletion notifications.
Option Explicit On
Option Strict On

Partial Public Class MXDatabase
  Inherits DataSet

#Region "Events"

  Public Delegate Sub DatabaseChangedEventHandler()
  Public Delegate Sub DatabaseFileChangedEventHandler()
  Public Delegate Sub DatabaseSavedEventHandler()

  Public Delegate Sub DatabaseSaveErrorEventHandler(ByVal sender As Object, ByVal e As EventArgs)

  Public Delegate Sub DesignDeletedEventHandler(sender As Object, e As DesignDeletedEventArgs)

#End Region

#Region "Enums"

  ''' <summary>
  ''' Values start at 1, so a default zero matches no member.
  ''' </summary>
  Enum ExternalDesignTypeEnum
    Label = 1
    Keyboard = 2
  End Enum

#End Region

End Class
