''' <summary>
''' Picks the translator for the requested language and passes the caption category to it unchanged,
''' returning that translator's text.
''' </summary>
Public Class CategoriesCaptionsTranslator
    Public Function GetCaption(toType As CategoriesCaptions, toLanguage As Languages) As String
        Select Case toLanguage
            Case Languages.Russian : Return RussianCategoriesCaptionsTranslator.Translate(toType)
            Case Languages.English : Return EnglishCategoriesCaptionsTranslator.Translate(toType)
            Case Languages.German : Return GermanCategoriesCaptionsTranslator.Translate(toType)
            Case Languages.Belorussian : Return BelorussianCategoriesCaptionsTranslator.Translate(toType)
            Case Languages.Ukranian : Return UkranianCategoriesCaptionsTranslator.Translate(toType)
            Case Languages.Spanish : Return SpanishCategoriesCaptionsTranslator.Translate(toType)
            ' Any language without a case of its own, including a value outside the enumeration,
            ' throws instead of falling back to another language's caption.
            Case Else : Throw New Exception(SR.ThisValueOfLanguageIsNotSupported)
        End Select
    End Function
End Class
