''' <summary>
''' Full-screen overlay of ScreenRegionSelector: shows the frozen screen (BackgroundImage), darkens
''' it and outlines the selection.
''' </summary>
Public Class OverlayForm
    Inherits Form

    Private _Selection As Rectangle = Rectangle.Empty

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.Manual
        Me.Bounds = Screen.PrimaryScreen.Bounds
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.BackColor = Color.Black
        Me.BackgroundImageLayout = ImageLayout.None
        Me.DoubleBuffered = True
        Me.Cursor = Cursors.Cross
    End Sub

    ''' <summary>
    ''' Location is in screen coordinates; the overlay covers toScreen.
    ''' </summary>
    Public Sub SetCoordinates(toScreen As Screen, toLocation As Point, toSize As Size)
        Me._Selection = New Rectangle(toLocation.X - toScreen.Bounds.X, toLocation.Y - toScreen.Bounds.Y, toSize.Width, toSize.Height)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using loShade As New SolidBrush(Color.FromArgb(96, Color.Black)), loOutside As New Region(Me.ClientRectangle)
            loOutside.Exclude(Me._Selection)
            e.Graphics.FillRegion(loShade, loOutside)
        End Using
        If Not Me._Selection.IsEmpty Then e.Graphics.DrawRectangle(Pens.Red, Me._Selection)
    End Sub

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        MyBase.SetVisibleCore(value)
        Me._Selection = Rectangle.Empty
        ' Without a compositor the windows below are repainted here, since the selector copies
        ' the screen right after hiding this form. (Running messages here would let the hooks
        ' act in the middle of the selector's handler.)
        If Not value Then
            For Each loForm As Form In Application.OpenForms
                If loForm.Visible Then loForm.Refresh()
            Next
            Threading.Thread.Sleep(20)
        End If
    End Sub
End Class
