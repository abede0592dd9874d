''' <summary>
''' Picks the role-caption translator that matches the requested language and returns its caption
''' for the given role value.
''' </summary>
Public Class RolesCaptionsTranslator
    Public Function GetCaption(toType As RolesCaptions, toLanguage As Languages) As String
        Select Case toLanguage
            Case Languages.Russian : Return RussianRolesCaptionsTranslator.Translate(toType)
            Case Languages.English : Return EnglishRolesCaptionsTranslator.Translate(toType)
            Case Languages.German : Return GermanRolesCaptionsTranslator.Translate(toType)
            Case Languages.Belorussian : Return BelorussianRolesCaptionsTranslator.Translate(toType)
            Case Languages.Ukranian : Return UkranianRolesCaptionsTranslator.Translate(toType)
            Case Languages.Spanish : Return SpanishRolesCaptionsTranslator.Translate(toType)
            ' Unlike the phrase translator, an unlisted language raises an exception here instead
            ' of falling back, so each new language value needs its own case.
            Case Else : Throw New Exception(SR.ThisValueOfLanguageIsNotSupported)
        End Select
    End Function
End Class
