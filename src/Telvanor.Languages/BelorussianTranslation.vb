''' <summary>
''' Maps one exact phrase to its Belorussian text; any other text comes back unchanged.
''' </summary>
Public Class BelorussianTranslation
    Public Shared Function Translate(toPhrase As String) As String
        Return Phrases.Find(toPhrase, 3)
    End Function
End Class
