Public Class CommonCaptionsTranslator
    Public Function GetTranslation(toString As String, toLanguage As Languages) As String
        Select Case toLanguage
            Case Languages.Russian : Return RussianTranslation.Translate(toString)
            Case Languages.German : Return GermanTranslation.Translate(toString)
            Case Languages.Belorussian : Return BelorussianTranslation.Translate(toString)
            Case Languages.Ukranian : Return UkranianTranslation.Translate(toString)
            Case Languages.Spanish : Return SpanishTranslation.Translate(toString)
            ' English has no case, so English requests, like any unlisted language, return the
            ' input unchanged rather than throwing.
            Case Else : Return toString
        End Select
    End Function
End Class
