''' <summary>
''' Shows a 100-pixel round magnifier near the cursor. UpdateMagnifier copies a 26x26 patch of a
''' captured screen bitmap around the cursor, overlays a cached dashed green crosshair and scales
''' the patch up with nearest-neighbour sampling. It clips the result to a circle and sets it as the
''' form's background, then positions and shows the form. The last cursor point is stored so
''' repeated calls for an unchanged point do no work.
''' </summary>
Public Class MagnifierForm
    ''' <summary>
    ''' Starts at (0,0), so a first call with the cursor exactly at (0,0) returns without drawing.
    ''' </summary>
    Private m_LastCursorPoint As New Point()
    ''' <summary>
    ''' Built once on the first update and reused for every later frame.
    ''' </summary>
    Private crosshair_bitmap As Bitmap = Nothing

    Private Function ResizeBitmap(ByVal source As Bitmap, ByVal new_width As Integer, ByVal new_height As Integer) As Bitmap
        Dim result As Bitmap = New Bitmap(new_width, new_height)
        Using graphics As Graphics = Graphics.FromImage(result)
            ' Nearest-neighbour turns each source pixel into a sharp block of about 3.85 pixels
            ' (26 to 100) instead of blurring it.
            graphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            graphics.DrawImage(source, 0, 0, new_width, new_height)
            Return result
        End Using
    End Function

    Public Sub UpdateMagnifier(target_screen As Screen, cursor_point As Point, screen_bitmap As Bitmap)
        If m_LastCursorPoint = cursor_point Then
            Return
        End If
        Dim zoom_source As New Bitmap(26, 26)
        Dim screen_x = 0, screen_y = 0

        ' Subtracting the screen's origin converts desktop coordinates to coordinates inside
        ' screen_bitmap. For example, cursor X 2000 on a screen at X 1920 gives a source X of 67.
        If target_screen IsNot Nothing Then
            screen_x = target_screen.Bounds.X
            screen_y = target_screen.Bounds.Y
        End If

        If crosshair_bitmap Is Nothing Then
            crosshair_bitmap = New Bitmap(26, 26)
            Using g As Graphics = Graphics.FromImage(crosshair_bitmap)
                Dim crosshair_outline As New Pen(Color.FromArgb(100, 0, 255, 0), 1)
                crosshair_outline.DashPattern = {5, 1, 1, 1}
                ' The four segments meet at pixel (13,13), the centre of the 26-pixel patch, which
                ' marks the cursor position.
                g.DrawLine(crosshair_outline, New Point(0, 13), New Point(13, 13))
                g.DrawLine(crosshair_outline, New Point(13, 0), New Point(13, 13))
                g.DrawLine(crosshair_outline, New Point(14, 13), New Point(26, 13))
                g.DrawLine(crosshair_outline, New Point(13, 14), New Point(13, 26))
            End Using
        End If

        Using g As Graphics = Graphics.FromImage(zoom_source)
            g.DrawImage(screen_bitmap, 0, 0, New Rectangle(cursor_point.X - 13 - screen_x, cursor_point.Y - 13 - screen_y, 26, 26), GraphicsUnit.Pixel)
            g.DrawImage(crosshair_bitmap, 0, 0)
            Dim temp_bmp = ResizeBitmap(zoom_source, 100, 100)
            Dim new_bmp As New Bitmap(100, 100)
            Using g2 As Graphics = Graphics.FromImage(new_bmp)
                g2.DrawRectangle(Pens.Cyan, 0, 0, 99, 99)
                g2.CompositingQuality = Drawing2D.CompositingQuality.Default
                g2.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim path As New Drawing2D.GraphicsPath()
                path.AddEllipse(0, 0, 99, 99)
                g2.SetClip(path)
                g2.DrawImage(temp_bmp, 0, 0)
                g2.DrawEllipse(Pens.LimeGreen, 1, 1, 97, 97)
                temp_bmp.Dispose()
                path.Dispose()
                ' The new image is assigned before the old one is disposed, so the form never
                ' holds a disposed image.
                Dim loOldImage = Me.BackgroundImage
                Me.BackgroundImage = new_bmp
                loOldImage?.Dispose()
            End Using
        End Using
        zoom_source.Dispose()

        Me.TopMost = True
        Dim new_location As New Point(0, 0)
        ' The form sits 120 pixels left of the cursor, leaving a 20-pixel gap after its 100-pixel
        ' width. Near the left edge it moves to the right instead; cursor X 80 gives X 100.
        If (cursor_point.X - 120) > 0 Then
            new_location.X = cursor_point.X - 120
        Else
            new_location.X = cursor_point.X + 20
        End If

        If (cursor_point.Y - 50) > 0 Then
            new_location.Y = cursor_point.Y - 50
        Else
            new_location.Y = 0
        End If

        ' The bottom clamp uses the screen under the cursor.
        Dim lnBottom As Integer = Screen.FromPoint(cursor_point).Bounds.Bottom
        ' With a bottom of 1080 and Y 1050, the form moves up to 980.
        If lnBottom < (new_location.Y + 100) Then
            new_location.Y = lnBottom - 100
        End If

        Me.Location = new_location
        Me.Size = New Size(100, 100)
        If Not Me.Visible Then
            MyBase.Show()
        End If
        Me.BringToFront()
        m_LastCursorPoint = cursor_point
    End Sub

End Class
