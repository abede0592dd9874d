Public Class Screenshots

    Public Items As New List(Of Screenshot)

    Private Function GrabScreenshot(ByVal toButton As MouseButtons) As Bitmap
        Dim _StartPoint As New Point(0, 0)
        ' Captures only the first open form, using its screen-coordinate bounds.
        _StartPoint = Application.OpenForms(0).Location
        Dim _Size As Size = Application.OpenForms(0).Size
        Dim _Bitmap As New Bitmap(_Size.Width, _Size.Height)
        Dim _Graphics As Graphics = Graphics.FromImage(_Bitmap)
        _Graphics.CopyFromScreen(_StartPoint, New Point(0, 0), _Size)
        ' The cursor is mapped into bitmap coordinates: a form at (100,50) and a cursor at
        ' (130,80) draw the overlay at (30,30).
        If toButton = MouseButtons.Left Then _Graphics.DrawImage(CursorImages.LeftButtonCursor, New Point(Cursor.Position.X - _StartPoint.X, Cursor.Position.Y - _StartPoint.Y))
        If toButton = MouseButtons.Right Then _Graphics.DrawImage(CursorImages.RightButtonCursor, New Point(Cursor.Position.X - _StartPoint.X, Cursor.Position.Y - _StartPoint.Y))
        If toButton = MouseButtons.Middle Then _Graphics.DrawImage(CursorImages.MiddleButtonCursor, New Point(Cursor.Position.X - _StartPoint.X, Cursor.Position.Y - _StartPoint.Y))
        Return _Bitmap
    End Function

    Public Sub Add(ByVal toBitmap As Bitmap, ByVal toTime As DateTime)

        Dim _Screenshot As New Screenshot
        _Screenshot.Image = toBitmap
        _Screenshot.Time = toTime
        ' Recorded when Add runs, so the trace includes the Add and Take frames.
        _Screenshot.StackTrace = Environment.StackTrace
        Items.Add(_Screenshot)

        ' Keeps at most six items, dropping the oldest first and disposing its bitmap, so the list
        ' owns every image it holds.
        While Items.Count > 6
            Items(0).Image.Dispose()
            Items.RemoveAt(0)
        End While

    End Sub


    Public Sub Take(ByVal toButton As MouseButtons)
        ' With no open forms, nothing is captured.
        If Application.OpenForms.Count <> 0 Then Add(GrabScreenshot(toButton), Now)
    End Sub

End Class
