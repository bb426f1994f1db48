' Extends the standard tree view with DevExpress hover hints, custom row highlighting and an input
' lock. CreateParams turns off the native tooltips and horizontal scroll bar, and CreateHandle
' applies the explorer theme to each new handle. Clearing Selectable through the public SetStyle
' makes WndProc drop keyboard and mouse input. MouseMove shows hints for the node under the
' pointer through one shared ToolTipController, and MouseLeave hides them. When owner drawing is
' on, DrawNode paints the row background and focus outline, then lets the framework draw the node
' itself.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports DevExpress.Utils

Public Class MXTreeView
    Inherits TreeView

#Region "Constants and Enumerations"
    ''' <summary>
    ''' Win32 tree view style bit that CreateParams ORs into the window style; it stops the native
    ''' control from showing its own node tooltips, so m_ToolTipController handles hints instead.
    ''' </summary>
    Private Const TVS_NOTOOLTIPS As Integer = 128
    ''' <summary>
    ''' Style bit that keeps the native control from showing a horizontal scroll bar.
    ''' </summary>
    Private Const TVS_NOHSCROLL As Integer = 32768
    Private Const INT_EXPAND_COLLAPSE_IMAGE_X As Integer = 15
    Private Const INT_EXPAND_COLLAPSE_IMAGE_WIDTH As Integer = 10
    Private Const INT_EXPAND_COLLAPSE_IMAGE_HEIGHT As Integer = 10
#End Region

#Region "Private Member Variables"
    ''' <summary>
    ''' Created once in the constructor and reused by the MouseMove and MouseLeave handlers to show
    ''' and hide node hints.
    ''' </summary>
    Private ReadOnly m_ToolTipController As ToolTipController
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(MXTreeView))
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        m_ToolTipController = New ToolTipController()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'MXTreeView
        '
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region "Methods"

    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' While Selectable is cleared through SetStyle, keyboard messages (&H100 to &H109) and
        ' mouse button and wheel messages (&H201 to &H20A) are dropped before the base sees them,
        ' so the tree ignores user input but still handles every other message.
        If Not GetStyle(ControlStyles.Selectable) Then
            If m.Msg >= &H100 And m.Msg <= &H109 Then Exit Sub
            If m.Msg >= &H201 And m.Msg <= &H20A Then Exit Sub
        End If
        ' Trap clicks on the checkbox only.
        If m.Msg = &H203 And CheckBoxes = True Then
            ' &H203 is a left double-click; the point comes from the current cursor position
            ' rather than from the message parameters, and is then hit-tested against the node
            ' layout.
            Dim clickPoint As Point = PointToClient(Cursor.Position)
            Dim hti As TreeViewHitTestInfo = HitTest(clickPoint)
            ' A double-click on a check box image is swallowed so the base tree never acts on it;
            ' double-clicks anywhere else fall through to MyBase.WndProc.
            If hti.Location = TreeViewHitTestLocations.StateImage Then
                ' If the user clicks the checkbox do not change the selection.
                m.Result = IntPtr.Zero
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Makes the protected SetStyle public so outside code can clear ControlStyles.Selectable,
    ''' which WndProc checks to block input.
    ''' </summary>
    Public Overloads Sub SetStyle(ByVal Style As ControlStyles, ByVal value As Boolean)
        MyBase.SetStyle(Style, value)
    End Sub


#End Region

#Region "Properties"
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The bits are added each time the handle is created, so tooltips and the horizontal
            ' scroll bar stay off even after the handle is recreated.
            cp.Style = (cp.Style Or TVS_NOTOOLTIPS Or TVS_NOHSCROLL)
            Return cp
        End Get
    End Property
#End Region

#Region "Event Handlers"

    Protected Overrides Sub CreateHandle()
        ' The theme call needs the new handle, so it runs after the base creates it and again each
        ' time the handle is recreated.
        MyBase.CreateHandle()
        NativeMethods.SetWindowTheme(Handle, "explorer", Nothing)
    End Sub

    Private Sub MXTreeView_Network_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Me.BeforeSelect

        ' Selection by mouse or keyboard is cancelled whenever the tree's cursor is not the
        ' default one, such as a wait cursor; selection set from code arrives with
        ' TreeViewAction.Unknown and still goes through.
        If Cursor <> Cursors.Default And e.Action <> TreeViewAction.Unknown Then
            e.Cancel = True
        End If
    End Sub

    Private Sub MXTreeView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        If Me.ShowNodeToolTips Then
            m_ToolTipController.HideHint()
        End If
    End Sub

    Private Sub MXTreeView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If Me.ShowNodeToolTips Then
            Try
                ' While the cursor is Cursors.No, no hint is shown or hidden, so a hint that is
                ' already showing stays up.
                If Me.Cursor <> Cursors.No Then
                    Dim node As TreeNode = Me.GetNodeAt(e.X, e.Y)
                    If node IsNot Nothing Then
                        ' For a parent node the hint is suppressed in the leftmost 25 pixels. For
                        ' example, at X = 10 a node with children hides the hint, while a leaf
                        ' shows it.
                        If e.X >= 25 Or node.Nodes.Count = 0 Then
                            Dim args As ToolTipControllerShowEventArgs = Nothing
                            ' A node can carry ready-made hint arguments in its Tag; any other
                            ' Tag, or no Tag, falls back to a hint that holds only the node text.
                            If node.Tag IsNot Nothing AndAlso TypeOf node.Tag Is ToolTipControllerShowEventArgs Then
                                args = CType(node.Tag, ToolTipControllerShowEventArgs)
                            End If

                            If args Is Nothing Then
                                Dim toolTip As New ToolTipItem
                                toolTip.Text = node.Text
                                Dim superToolTip As New SuperToolTip
                                superToolTip.Items.Add(toolTip)
                                args = New ToolTipControllerShowEventArgs()
                                args.SuperTip = superToolTip
                            End If

                            ' MousePosition is in screen coordinates, which is where the hint is
                            ' placed.
                            m_ToolTipController.ShowHint(args, MousePosition)
                        Else
                            m_ToolTipController.HideHint()
                        End If
                    Else
                        m_ToolTipController.HideHint()
                    End If
                End If
            Catch ex As Exception
                ' Failures are logged and swallowed so that a bad hint cannot break mouse
                ' handling.
                m_Logger.Error("Error generating and showing a node tooltip!", ex)
            End Try
        End If
    End Sub

    Private Sub MXTreeView_Network_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles Me.DrawNode
        Try
            ' DrawDefault makes the framework draw the node's normal content after this handler
            ' paints the background.
            e.DrawDefault = True
            Dim node As TreeNode = e.Node 'TreeNode representing the node being drawn
            Dim bounds As Rectangle

            'Have to 'redefine' the drawing area so that it does not include the node image.
            If (e.State And TreeNodeStates.Focused) = TreeNodeStates.Focused Then
                'This means that the node has the focus
                bounds = New Rectangle(10, e.Bounds.Top, Me.Width, e.Bounds.Height)
            ElseIf (e.State And TreeNodeStates.Selected) = TreeNodeStates.Selected And Not e.Node.TreeView.Focused Then
                'This means that the node is selected and the TreeView doesn't have the focus
                bounds = New Rectangle(10, e.Bounds.Top, Me.Width, e.Bounds.Height)
            Else
                ' Focused nodes, and selected nodes while the tree lacks focus, start their fill
                ' at X = 10; other nodes start at 0. The width is the control width, so the fill
                ' covers the whole row.
                bounds = New Rectangle(0, e.Bounds.Top, Me.Width, e.Bounds.Height)
            End If

            Using blueBrush As New SolidBrush(Color.LightBlue)
                ' The whole row is painted light blue first. The node colour then covers it from
                ' bounds.X, so highlighted rows keep a 10-pixel light blue strip on the left.
                e.Graphics.FillRectangle(blueBrush, New Rectangle(0, e.Bounds.Top, Me.Width, e.Bounds.Height))
            End Using

            'Fills the appropriate node background with its designated color
            Using backBrush As New SolidBrush(node.BackColor)
                e.Graphics.FillRectangle(backBrush, bounds)
            End Using

            'Draws a dotted line around the node if it has been selected
            If (e.State And TreeNodeStates.Focused) = TreeNodeStates.Focused Or (e.State And TreeNodeStates.Selected) = TreeNodeStates.Selected And Not e.Node.TreeView.Focused Then

                ' This matches the first drawing branch, because And binds tighter than Or:
                ' focused, or selected while the tree is unfocused.
                Using myP As New Pen(Color.Black)
                    Dim nodebounds As Rectangle = New Rectangle(0, e.Bounds.Top, Me.Width, e.Bounds.Height)
                    Dim rect As Rectangle = nodebounds
                    myP.DashStyle = Drawing2D.DashStyle.Dot
                    ' The dotted vertical line at X = 10 marks the edge of the light blue strip.
                    e.Graphics.DrawLine(myP, New Point(10, node.Bounds.Top), New Point(10, node.Bounds.Bottom - 1))
                    ' Shrinking by one pixel keeps the right and bottom edges inside the row. For
                    ' example, a row at Top 36 with Height 18 gives a 0,36 rectangle of Width - 1
                    ' by 17.
                    rect.Size = New Size(nodebounds.Width - 1, nodebounds.Height - 1)
                    e.Graphics.DrawRectangle(myP, rect)
                End Using

            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

#End Region

End Class
