''' <summary>
''' Cursor overlays for screenshots; each is a blank placeholder image.
''' </summary>
Friend Class CursorImages
    Private Shared Function Load() As Bitmap
        Return New Bitmap(GetType(CursorImages).Assembly.GetManifestResourceStream("Telvanor.Logs.blank.png"))
    End Function

    Public Shared ReadOnly Property MCurs As Bitmap = Load()
    Public Shared ReadOnly Property MCur_R As Bitmap = Load()
    Public Shared ReadOnly Property MCus_M As Bitmap = Load()
End Class
