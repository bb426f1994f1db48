' Displays one gallery tile made of a picture, a caption label and a background panel, with a
' shared tooltip and a small overlay icon for the tile's edit state. Mouse events from the child
' surfaces are raised again as the tile's own events with the tile as sender, so a subscriber
' deals with one object wherever the pointer lands. Some properties only keep a value for the
' caller (filename, ID, type, stationery name), while others also push the value straight into a
' child control, so setting them after construction updates the display at once.
Imports System.Drawing

Public Class Thumbnail

  Public Enum DesignStateEnum
    Unchanged = 0
    AddedOrEdited = 1
    Deleted = 2
  End Enum

  'Private Variables
  Private m_ToolTipIcon As ToolTipIcon
  Private m_ToolTipText As String
  Private m_ToolTipTitle As String
  Private m_Caption As String
  ''' <summary>
  ''' Holds the whole design state, any of the three enum values and not only deletion; State reads
  ''' and writes it, and it starts as Unchanged, the enum's zero value.
  ''' </summary>
  Private m_IsDeleted As DesignStateEnum = DesignStateEnum.Unchanged

  'Public events
  Public Event DoubleClick(sender As Object, e As EventArgs)
  ''' <summary>
  ''' The handlers below raise these with Me as sender rather than the child control, so a click on
  ''' the label, for example, reports the Thumbnail itself.
  ''' </summary>
  Public Event MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
  Public Event MouseEnter(sender As Object, e As EventArgs)
  Public Event MouseLeave(sender As Object, e As EventArgs)

  Public Sub New()
    ' Assigned before InitializeComponent so that StationeryName reads as an empty string rather
    ' than Nothing until a caller sets it.
    Me.StationeryName = ""

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
  End Sub

  '***********************
  'Trigger events 
  '***********************
  Private Sub PictureBox_Thumbnail_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox_Thumbnail.DoubleClick
    ' Only the picture forwards double-clicks; the label and the panel raise no DoubleClick.
    RaiseEvent DoubleClick(Me, e)
  End Sub

  ''' <summary>
  ''' Click, enter and leave are forwarded from all three surfaces, so moving the pointer from the
  ''' picture to the label can raise a MouseLeave and a MouseEnter on the tile even though the
  ''' pointer never left it.
  ''' </summary>
  Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox_Thumbnail.MouseClick
    RaiseEvent MouseClick(Me, e)
  End Sub
  Private Sub Label1_MouseClick(sender As Object, e As MouseEventArgs) Handles Label_Caption.MouseClick
    RaiseEvent MouseClick(Me, e)
  End Sub
  Private Sub Panel1_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel_Thumbnail.MouseClick
    RaiseEvent MouseClick(Me, e)
  End Sub

  Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox_Thumbnail.MouseEnter
    RaiseEvent MouseEnter(Me, e)

  End Sub
  Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label_Caption.MouseEnter
    RaiseEvent MouseEnter(Me, e)

  End Sub
  Private Sub Panel1_MouseEnter(sender As Object, e As EventArgs) Handles Panel_Thumbnail.MouseEnter
    RaiseEvent MouseEnter(Me, e)
  End Sub


  Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox_Thumbnail.MouseLeave
    RaiseEvent MouseLeave(Me, e)
  End Sub
  Private Sub Label1_MouseLeave(sender As Object, e As EventArgs) Handles Label_Caption.MouseLeave
    RaiseEvent MouseLeave(Me, e)
  End Sub
  Private Sub Panel1_MouseLeave(sender As Object, e As EventArgs) Handles Panel_Thumbnail.MouseLeave
    RaiseEvent MouseLeave(Me, e)
  End Sub

  '***********************
  'Local information
  '***********************
  Private _Filename As String
  Public Property Filename() As String
    Get
      Filename = _Filename
    End Get
    Set(ByVal value As String)
      _Filename = value
    End Set
  End Property

  Private _ID As String
  Public Property ID() As String
    Get
      Return _ID
    End Get
    Set(ByVal value As String)
      _ID = value
    End Set
  End Property

  ''' <summary>
  ''' Stored through Type only; nothing in this control reads it, so the tile looks the same for
  ''' every value.
  ''' </summary>
  Public Enum TypeEnum
    Database = 0
    Label = 1
    Keyboard = 2
  End Enum

  Private _Type As TypeEnum
  Public Property Type() As TypeEnum
    Get
      Type = _Type
    End Get
    Set(ByVal value As TypeEnum)
      _Type = value
    End Set
  End Property

  Private _StationeryName As String
  Public Property StationeryName() As String
    Get
      StationeryName = _StationeryName
    End Get
    Set(ByVal value As String)
      _StationeryName = value
    End Set
  End Property

  '***********************
  'Thumbnail information
  '***********************
  Public Property ThumbnailImage() As Bitmap
    Get
      ' Returns whatever image the picture box holds, cast to Bitmap; it is Nothing when no image
      ' is set, and CType throws InvalidCastException if the image is some other Image subclass.
      ThumbnailImage = CType(PictureBox_Thumbnail.Image, Bitmap)
    End Get
    Set(ByVal Value As Bitmap)
      PictureBox_Thumbnail.Image = Value
    End Set
  End Property

  Public Property ToolTipIcon() As ToolTipIcon
    Get
      ToolTipIcon = m_ToolTipIcon
    End Get
    Set(ByVal Value As ToolTipIcon)
      m_ToolTipIcon = Value
      ' Icon and title are settings of the one ToolTip component, so they apply to the tips on all
      ' three surfaces at once.
      ToolTip_Thumbnail.ToolTipIcon = Value
    End Set
  End Property

  Public Property ToolTipText() As String
    Get
      ToolTipText = m_ToolTipText
    End Get
    Set(ByVal Value As String)
      m_ToolTipText = Value
      ' Registered on each child surface because a ToolTip shows only over the control it is
      ' attached to, so the same text appears wherever the pointer rests on the tile.
      ToolTip_Thumbnail.SetToolTip(Me.PictureBox_Thumbnail, Value)
      ToolTip_Thumbnail.SetToolTip(Me.Label_Caption, Value)
      ToolTip_Thumbnail.SetToolTip(Me.Panel_Thumbnail, Value)
    End Set
  End Property

  Public Property ToolTipTitle() As String
    Get
      ToolTipTitle = m_ToolTipTitle
    End Get
    Set(ByVal Value As String)
      m_ToolTipTitle = Value
      ToolTip_Thumbnail.ToolTipTitle = Value
    End Set
  End Property

  Public Property Caption() As String
    Get
      Caption = m_Caption
    End Get
    Set(ByVal Value As String)
      m_Caption = Value
      ' Reads back through the getter, which returns m_Caption, so the label shows the value just
      ' stored.
      Label_Caption.Text = Caption

    End Set
  End Property

  Public Property State() As DesignStateEnum
    Get
      Return m_IsDeleted
    End Get
    Set(value As DesignStateEnum)
      m_IsDeleted = value
      ' Chooses the overlay from the stored value: the Edit icon for AddedOrEdited, the Cross icon
      ' for Deleted, hidden otherwise; Case Else also hides it for an integer cast outside 0 to 2,
      ' such as CType(5, DesignStateEnum).
      Select Case m_IsDeleted
        Case DesignStateEnum.AddedOrEdited
          PictureBox_State.Image = My.Resources.Edit_24x24
          PictureBox_State.Visible = True
        Case DesignStateEnum.Deleted
          PictureBox_State.Image = My.Resources.Cross_24x24
          PictureBox_State.Visible = True
        Case DesignStateEnum.Unchanged
          PictureBox_State.Visible = False
        Case Else
          PictureBox_State.Visible = False
      End Select
    End Set
  End Property

End Class
