Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Threading.Thread
Imports System.Windows.Forms.SystemInformation
Imports System.Drawing.Design
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.Accessibility

''' <summary>
''' A repository item for the <see cref="MultiLineButtonEdit"/> control.
''' </summary>
<UserRepositoryItem("RegisterMyButtonEdit")> Public Class RepositoryItemMyButtonEdit
    Inherits DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit

#Region "Constructor"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="RepositoryItemMyButtonEdit"/> class.
    ''' </summary>
    Shared Sub New()
        ' Runs once per type, so the editor is registered before any instance of the item is
        ' created.
        RegisterMyButtonEdit()
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref="RepositoryItemMyButtonEdit"/> class.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Registers the <see cref="MultiLineButtonEdit"/> control and the <see cref="RepositoryItemMyButtonEdit"/> repository control.
    ''' </summary>
    Public Shared Sub RegisterMyButtonEdit()
        ' Ties the name "MultiLineButtonEdit" to this item, its view info class and the stock
        ' button edit painter.
        Dim info As EditorClassInfo = New EditorClassInfo("MultiLineButtonEdit", GetType(MultiLineButtonEdit), GetType(RepositoryItemMyButtonEdit), GetType(MyButtonEditViewInfo), New ButtonEditPainter(), True, EditImageIndexes.ButtonEdit, GetType(PopupEditAccessible))
        EditorRegistrationInfo.Default.Editors.Add(info)
    End Sub

    ''' <summary>
    ''' The control name as a string.
    ''' </summary>
    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            ' Must match the name registered in RegisterMyButtonEdit so the registration can be
            ' found for this item.
            Return "MultiLineButtonEdit"
        End Get
    End Property

    ''' <summary>
    ''' Determines if the specified key is handled by the editor.
    ''' </summary>
    Protected Overrides Function NeededKeysContains(ByVal key As System.Windows.Forms.Keys) As Boolean
        ' ensure completion of editing with Enter key 
        If key = System.Windows.Forms.Keys.Enter Then Return True
        ' ensure completion of editing with TAB key 
        If key = System.Windows.Forms.Keys.Tab Then Return True

        ' Up and Down are kept by the editor rather than passed to the container, so they move
        ' within the text.
        If key = System.Windows.Forms.Keys.Up Then Return True
        If key = System.Windows.Forms.Keys.Down Then Return True
        Return MyBase.NeededKeysContains(key)
    End Function

    ''' <summary>
    ''' Indicates if the specified key is allowed.
    ''' </summary>
    Public Overrides Function IsNeededKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' if a key should be disabled return false or true to allow it

        If (keyData = (Keys.Enter Or Keys.Control)) Then
            ' Ctrl+Enter is rejected before the base check, so the base can never accept it.
            Return False
        End If

        ' The base decides every other key; Page Up and Page Down are then added on top of what it
        ' accepts.
        Dim retVal As Boolean = MyBase.IsNeededKey(keyData)
        If retVal Then Return True

        If (keyData = Keys.PageDown) OrElse (keyData = Keys.PageUp) Then
            Return True
        End If
        ' Keys that neither the base nor the paging check accept are left to the container.
        Return False
    End Function

#End Region

#Region "Properties"
    ''' <summary>
    ''' Indicates whether the control automatically adjusts its height to match the associated editor's font.
    ''' </summary>
    Public Overrides Property AutoHeight() As Boolean
        Get
            ' Height is never adjusted to the font, so a multi-line editor keeps the height it is
            ' given. The setter ignores any assignment.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Indicates whether to use mask box.
    ''' </summary>
    Protected Overrides ReadOnly Property UseMaskBox() As Boolean
        Get
            Return False
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Used to perform calculations for the <see cref="MultiLineButtonEdit"/> . 
''' </summary>
Public Class MyButtonEditViewInfo
    Inherits ButtonEditViewInfo

#Region "Constructor"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="MyButtonEditViewInfo"/> class.
    ''' </summary>
    Public Sub New(ByVal item As RepositoryItem)
        MyBase.New(item)
    End Sub
#End Region

#Region "Methods"
    Protected Overrides Sub CalcContentRect(ByVal bounds As Rectangle)
        MyBase.CalcContentRect(bounds)
        ' The text area starts as the whole content rectangle.
        Me.fMaskBoxRect = Me.ContentRect
        If TypeOf Me.BorderPainter Is DevExpress.Utils.Drawing.EmptyBorderPainter Then
            Return
        End If
        ' With a real border, the text area shrinks by 1 pixel per side so it sits inside the
        ' border. For example, 100x20 at (0,0) becomes 98x18 at (1,1).
        Me.fMaskBoxRect.Inflate(-1, -1)
    End Sub
#End Region
End Class

''' <remarks>
''' http://www.urtech.ca/2013/01/solution-c-windowsforms-vb-quick-fix-to-flowlayoutpanel-flickering-due-to-constant-redrawing-when-adding-usercontrols-to-it/
''' </remarks>
Public Class MXFlowLayoutPanel
    Inherits FlowLayoutPanel

    Private Const WS_CLIPCHILDREN As Integer = &H2000000

    Public Sub New()
        MyBase.New()
        ' These three styles together paint into an off-screen buffer and skip background erasing,
        ' which reduces flicker.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' Under Mono a scroll bar shown this way keeps a range that fails the panel's layout once its
        ' controls are cleared and added again.
        If Type.GetType("Mono.Runtime") Is Nothing Then Me.VScroll = True
    End Sub

    Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
        ' Repaints the whole panel on every scroll, not just the newly exposed strip.
        Me.Invalidate()
        MyBase.OnScroll(se)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or WS_CLIPCHILDREN)
            Return cp
        End Get
    End Property

    Protected Overrides Function ScrollToControl(ByVal PobjActiveControl As Control) As Point
        ' Returning the current position stops the panel from jumping to a child control when that
        ' control gets focus.
        Return Me.AutoScrollPosition
    End Function
End Class
