Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Keeps a grid's focused row (by its key column) across a data refresh.</summary>
Public Class GridViewRefreshHelper

    Private ReadOnly m_View As GridView
    Private ReadOnly m_KeyFieldName As String
    Private m_FocusedKey As Object

    Public Sub New(ByVal View As GridView, ByVal KeyFieldName As String)
        m_View = View
        m_KeyFieldName = KeyFieldName
    End Sub

    Public Sub SaveViewInfo()
        ' Call this before the refresh: it remembers the key value of the focused row.
        m_FocusedKey = m_View.GetFocusedRowCellValue(m_KeyFieldName)
    End Sub

    Public Sub LoadViewInfo()
        ' After the refresh, the first row whose key equals the saved one takes the focus. If none
        ' matches, the focus stays wherever the grid left it.
        For Handle As Integer = 0 To m_View.RowCount - 1
            If Object.Equals(m_View.GetRowCellValue(Handle, m_KeyFieldName), m_FocusedKey) Then
                m_View.FocusedRowHandle = Handle
                Exit For
            End If
        Next
    End Sub

End Class
