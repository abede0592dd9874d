''' <summary>
''' Maps one exact phrase to its German text; any other text comes back unchanged.
''' </summary>
Public Class GermanTranslation
    Public Shared Function Translate(toString As String) As String
        Return Phrases.Find(toString, 2)
    End Function
End Class
