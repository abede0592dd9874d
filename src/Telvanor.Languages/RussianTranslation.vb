''' <summary>
''' Maps one exact phrase to its Russian text; any other text comes back unchanged.
''' </summary>
Public Class RussianTranslation
    Public Shared Function Translate(toString As String) As String
        Return Phrases.Find(toString, 1)
    End Function
End Class
