''' <summary>
''' Maps one exact phrase to its Belorussian text; any other text comes back unchanged.
''' </summary>
Public Class BelorussianTranslation
    Public Shared Function Translate(toString As String) As String
        Return Phrases.Find(toString, 3)
    End Function
End Class
