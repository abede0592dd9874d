''' <summary>
''' Maps one exact phrase to its Spanish text; any other text comes back unchanged.
''' </summary>
Public Class SpanishTranslation
    Public Shared Function Translate(toPhrase As String) As String
        Return Phrases.Find(toPhrase, 4)
    End Function
End Class
