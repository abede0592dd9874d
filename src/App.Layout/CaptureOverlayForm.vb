''' <summary>
''' Outline of WindowSelector around the window under the cursor: a 2-pixel frame, hollow inside.
''' </summary>
Public Class CaptureOverlayForm
    Inherits Form

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.Manual
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.BackColor = Color.Red
    End Sub

    Public Sub SetCoordinates(toLocation As Point, toSize As Size)
        Me.Bounds = New Rectangle(toLocation, toSize)
        Dim loFrame As New Region(New Rectangle(Point.Empty, toSize))
        loFrame.Exclude(New Rectangle(2, 2, toSize.Width - 4, toSize.Height - 4))
        Me.Region = loFrame
        If Not Me.Visible Then Me.Show()
    End Sub

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        MyBase.SetVisibleCore(value)
        If Not value Then OverlayForm.RepaintOpenForms()
    End Sub
End Class
