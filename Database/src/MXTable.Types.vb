' Nested types for MXTable: a three-value enum of former media uses, structures pairing a former
' id, or a column and row, with such a use, and delegates for table-changed, design-deleted and
' child-row-updated events.
Partial Public Class MXTable
  Inherits DataTable

#Region " Used Fields "

  Friend Enum OldMediaUse
    OnLabel
    OnKeyboard
    Other
  End Enum

  Friend Structure OldMedia
    Public oldId As String
    Public oldUse As OldMediaUse
  End Structure

  Friend Structure InvalidMediaInfo
    Public column As MXColumn
    Public row As DataRow
    Public oldUse As OldMediaUse
  End Structure

#End Region

#Region "Events"
  Public Delegate Sub TableChangedEventHandler()
  Public Delegate Sub DesignDeletedEventHandler(ByVal sender As Object, ByVal e As DesignDeletedEventArgs)
  Public Delegate Sub ChildRowUpdatedEventHandler()
#End Region

End Class
