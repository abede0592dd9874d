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
        If Not value Then RepaintOpenForms()
    End Sub

    ''' <summary>
    ''' Without a compositor the windows below a hidden overlay are repainted here, since the
    ''' selectors copy the screen right after hiding it. (Running messages here would let the
    ''' hooks act in the middle of the selector's handler.)
    ''' </summary>
    Friend Shared Sub RepaintOpenForms()
        For Each loForm As Form In Application.OpenForms
            If loForm.Visible Then loForm.Refresh()
        Next
        Threading.Thread.Sleep(20)
    End Sub
End Class
