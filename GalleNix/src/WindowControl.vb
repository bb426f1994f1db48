''' <summary>
''' Sets a window's opacity through the layered-window API and fades it by stepping that opacity by
''' 15, pausing 16 ms per step; both fades redraw the window before each change made through
''' SetTranslucent.
''' </summary>
Public Class WindowControl

    Public Shared Sub SetTranslucent(ByRef Handle As Integer, ByRef nTrans As Short)

        Dim ExStyle As Integer

        ' The layered bit is added without clearing other extended styles.
        ExStyle = NativeMethods.GetWindowLong(Handle, NativeMethods.GWL_EXSTYLE)

        NativeMethods.SetWindowLong(Handle, NativeMethods.GWL_EXSTYLE, ExStyle Or NativeMethods.WS_EX_LAYERED)

        ' With LWA_ALPHA only nTrans matters. CByte throws outside 0 to 255.
        NativeMethods.SetLayeredWindowAttributes(Handle, RGB(255, 255, 255), CByte(nTrans), NativeMethods.LWA_ALPHA)

    End Sub
    Public Shared Sub FadeIn(ByVal Handle As IntPtr, Optional ByVal Min As Integer = 0, _
    Optional ByVal Max As Integer = 255)

        Dim r As New NativeMethods.RECT

        NativeMethods.GetWindowRect(Handle, r)

        ' Turns the screen coordinates into a zero-origin rectangle of the window's size, e.g.
        ' Left 100, Right 400 becomes 0 to 300.
        r.Right -= r.Left
        r.Left = 0
        r.Bottom -= r.Top
        r.Top = 0

        ' With the defaults this runs 0, 15, ... 255 in 18 steps; other bounds can stop short of
        ' Max, e.g. Min 10 ends at 250.
        For i As Integer = Min To Max Step 15

            NativeMethods.RedrawWindow(Handle, r, IntPtr.Zero, NativeMethods.RDW_UPDATENOW)

            SetTranslucent(Handle.ToInt32, i)
            NativeMethods.Sleep(16)
        Next

    End Sub
    Public Shared Sub FadeOut(ByVal Handle As IntPtr, Optional ByVal Min As Integer = 0, _
    Optional ByVal Max As Integer = 255)

        Dim r As New NativeMethods.RECT

        NativeMethods.GetWindowRect(Handle, r)

        r.Right -= r.Left
        r.Left = 0
        r.Bottom -= r.Top
        r.Top = 0

        For i As Integer = Max To Min Step -15

            NativeMethods.RedrawWindow(Handle, r, IntPtr.Zero, NativeMethods.RDW_INVALIDATE)

            SetTranslucent(Handle.ToInt32, i)
            NativeMethods.Sleep(16)
        Next

    End Sub
End Class
