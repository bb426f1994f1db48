' Hosts a captioned group box that holds a flow layout panel of Thumbnail tiles. Add builds a tile
' from the given values, subscribes to its click, enter and leave events and appends it to the
' panel; Clear undoes both steps and disposes the tiles. Clicks are passed on through
' Thumbnail_Click with the tile as sender, while hovering only recolours the tile and moves focus
' to the panel.
Imports DevExpress.XtraEditors

Public Class ThumbnailPreview

  Public Event Thumbnail_Click(sender As Object, e As EventArgs)

  Public Sub Add(ByVal Thumbnail As Bitmap,
                 ByVal Caption As String,
                 ByVal ToolTipTitle As String,
                 ByVal ToolTipText As String,
                 ByVal ID As String,
                 ByVal ThumnailType As Thumbnail.TypeEnum,
                 ByVal Filename As String,
                 ByVal DesignState As Thumbnail.DesignStateEnum)

    Dim lcl_Thumbnail As New Thumbnail

    'Add new thumbnail
    lcl_Thumbnail.Caption = Caption
    lcl_Thumbnail.Filename = Filename
    lcl_Thumbnail.ThumbnailImage = Thumbnail
    ' Every tile added here gets the Info tooltip icon; only the title and the text change from
    ' call to call.
    lcl_Thumbnail.ToolTipIcon = ToolTipIcon.Info
    lcl_Thumbnail.ToolTipText = ToolTipText
    lcl_Thumbnail.ToolTipTitle = ToolTipTitle
    lcl_Thumbnail.ID = ID
    lcl_Thumbnail.Type = ThumnailType
    lcl_Thumbnail.State = DesignState
    ' These subscriptions are matched by RemoveHandler calls in Clear, which finds the tiles by
    ' casting each child to Thumbnail.
    AddHandler lcl_Thumbnail.MouseClick, AddressOf Thumbnail_MouseClick
    AddHandler lcl_Thumbnail.MouseLeave, AddressOf Thumbnail_MouseLeave
    AddHandler lcl_Thumbnail.MouseEnter, AddressOf Thumbnail_MouseEnter
    MXFlowLayoutPanel_Thumbnails.Controls.Add(lcl_Thumbnail)
  End Sub

  Public Sub Clear()
    ' Copies the children to an array first, because disposing a child removes it from Controls
    ' and would shift positions during a loop over the live collection. With no tiles the upper
    ' bound is -1, which gives an empty array and no loop passes.
    Dim lcl_Tiles(MXFlowLayoutPanel_Thumbnails.Controls.Count - 1) As Control
    MXFlowLayoutPanel_Thumbnails.Controls.CopyTo(lcl_Tiles, 0)
    ' Clear only detaches the children; the loop below still disposes each one, including any
    ' child that is not a Thumbnail.
    MXFlowLayoutPanel_Thumbnails.Controls.Clear()
    For Each lcl_Tile As Control In lcl_Tiles
      Dim lcl_Thumbnail As Thumbnail = TryCast(lcl_Tile, Thumbnail)
      If lcl_Thumbnail IsNot Nothing Then
        RemoveHandler lcl_Thumbnail.MouseClick, AddressOf Thumbnail_MouseClick
        RemoveHandler lcl_Thumbnail.MouseLeave, AddressOf Thumbnail_MouseLeave
        RemoveHandler lcl_Thumbnail.MouseEnter, AddressOf Thumbnail_MouseEnter
      End If
      lcl_Tile.Dispose()
    Next
  End Sub

  Private Sub Thumbnail_MouseClick(sender As Object, e As EventArgs)
    ' The sender is the Thumbnail, because the tile raises MouseClick with itself as sender; e is
    ' the MouseEventArgs that the tile passed on.
    RaiseEvent Thumbnail_Click(sender, e)
  End Sub

  Private Sub Thumbnail_MouseLeave(sender As Object, e As EventArgs)
    With CType(sender, Thumbnail)
      .ForeColor = SystemColors.ControlText
    End With
  End Sub

  Private Sub Thumbnail_MouseEnter(sender As Object, e As EventArgs)
    With CType(sender, Thumbnail)
      .ForeColor = SystemColors.ActiveCaption
    End With
    ' Focus goes to the panel, not to the tile, whenever the pointer enters any tile.
    MXFlowLayoutPanel_Thumbnails.Focus()
  End Sub

  Private Sub Thumbnail1_MouseEnter(sender As System.Object, e As System.EventArgs)
    MXFlowLayoutPanel_Thumbnails.Focus()
  End Sub

  Public Property Caption() As String
    Get
      Caption = GroupControl_Thumbnails.Text
    End Get
    Set(ByVal value As String)
      ' An empty string hides the group header entirely, and any other text shows it.
      If value <> "" Then
        GroupControl_Thumbnails.ShowCaption = True
      Else
        GroupControl_Thumbnails.ShowCaption = False
      End If

      GroupControl_Thumbnails.Text = value
    End Set
  End Property

  Public ReadOnly Property Count()
    Get
      Count = MXFlowLayoutPanel_Thumbnails.Controls.Count
    End Get
  End Property

  Public Property WrapContents() As Boolean
    Get
      WrapContents = MXFlowLayoutPanel_Thumbnails.WrapContents
    End Get
    Set(ByVal value As Boolean)
      MXFlowLayoutPanel_Thumbnails.WrapContents = value
    End Set
  End Property

End Class
