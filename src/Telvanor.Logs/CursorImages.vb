''' <summary>
''' Cursor overlays for screenshots; each is a blank placeholder image.
''' </summary>
Friend Class CursorImages
    Private Shared Function Load() As Bitmap
        Return New Bitmap(GetType(CursorImages).Assembly.GetManifestResourceStream("Telvanor.Logs.blank.png"))
    End Function

    Public Shared ReadOnly Property LeftButtonCursor As Bitmap = Load()
    Public Shared ReadOnly Property RightButtonCursor As Bitmap = Load()
    Public Shared ReadOnly Property MiddleButtonCursor As Bitmap = Load()
End Class
