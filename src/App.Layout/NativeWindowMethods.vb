''' <summary>
''' Answers WindowSelector's window queries for the program's own windows, since mono has no
''' user32 or DWM: the topmost visible form under a point, and its bounds on the screen.
''' </summary>
Friend NotInheritable Class NativeWindowMethods

    Friend Shared Function WindowFromPoint(toPoint As Point) As IntPtr
        For lnIndex As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim loForm As Form = Application.OpenForms(lnIndex)
            If loForm.Visible AndAlso Not TypeOf loForm Is CaptureOverlayForm AndAlso loForm.Bounds.Contains(toPoint) Then Return loForm.Handle
        Next
        Return IntPtr.Zero
    End Function

    Friend Shared Function GetWindowRect(hWnd As IntPtr, ByRef toRect As Margins) As Boolean
        Dim loForm As Form = TryCast(Control.FromHandle(hWnd), Form)
        If loForm Is Nothing Then Return False
        With loForm.Bounds
            toRect.Left = .Left
            toRect.Top = .Top
            toRect.Right = .Right
            toRect.Bottom = .Bottom
        End With
        Return True
    End Function

    ''' <summary>
    ''' Every attribute is answered with the window's bounds; non-zero when the window is not ours.
    ''' </summary>
    Friend Shared Function DwmGetWindowAttribute(hWnd As IntPtr, tnAttribute As Integer, ByRef toRect As Margins, tnSize As Integer) As Integer
        Return If(GetWindowRect(hWnd, toRect), 0, 1)
    End Function
End Class
