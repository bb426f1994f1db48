Imports DevExpress.XtraEditors

''' <summary>The plain frame of this library's dialogs: a content area above a row of buttons.</summary>
Public Class DialogBase
    Inherits XtraForm

    Protected ReadOnly Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 40}

    Public Sub New()
        Me.Buttons.Padding = New Padding(4)
        Controls.Add(Buttons)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        MinimizeBox = False
        Size = New Size(640, 440)
    End Sub

    Protected Function AddButton(ByVal Caption As String, ByVal OnClick As EventHandler, Optional ByVal Result As DialogResult = DialogResult.None) As SimpleButton
        Dim Button As New SimpleButton With {.Text = Caption, .DialogResult = Result, .Width = 100}
        If OnClick IsNot Nothing Then AddHandler Button.Click, OnClick
        Buttons.Controls.Add(Button)
        Return Button
    End Function

    Protected Sub AddContent(ByVal Content As Control)
        Content.Dock = DockStyle.Fill
        Controls.Add(Content)
        Content.BringToFront()
    End Sub

    ''' <summary>A grid filling the content area; its view shows the data source's columns.</summary>
    Protected Function AddGrid() As DevExpress.XtraGrid.Views.Grid.GridView
        Dim Grid As New DevExpress.XtraGrid.GridControl
        AddContent(Grid)
        Return CType(Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
    End Function

End Class
