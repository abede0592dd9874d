''' <summary>
''' Maps one exact phrase to its German text; any other text comes back unchanged.
''' </summary>
Public Class GermanTranslation
    Public Shared Function Translate(toPhrase As String) As String
        Return Phrases.Find(toPhrase, 2)
    End Function
End Class
