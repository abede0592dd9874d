''' <summary>
''' Maps the target language to its phrase translator and returns that translator's result for the
''' given phrase.
''' </summary>
Public Class CommonCaptionsTranslator
    Public Function GetTranslation(toPhrase As String, toLanguage As Languages) As String
        Select Case toLanguage
            Case Languages.Russian : Return RussianTranslation.Translate(toPhrase)
            Case Languages.German : Return GermanTranslation.Translate(toPhrase)
            Case Languages.Belorussian : Return BelorussianTranslation.Translate(toPhrase)
            Case Languages.Ukranian : Return UkranianTranslation.Translate(toPhrase)
            Case Languages.Spanish : Return SpanishTranslation.Translate(toPhrase)
            ' English, and any language without a case here, gets the input phrase back unchanged
            ' rather than an error.
            Case Else : Return toPhrase
        End Select
    End Function
End Class
