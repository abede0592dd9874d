''' <summary>
''' Maps one exact phrase to its Russian text; any other text comes back unchanged.
''' </summary>
Public Class RussianTranslation
    Public Shared Function Translate(toPhrase As String) As String
        Return Phrases.Find(toPhrase, 1)
    End Function
End Class
