''' <summary>
''' Dispatches caption requests: the object overload picks the role or category translator by the
''' argument's runtime type, and the string overload forwards to the phrase translator.
''' </summary>
Public Class Translator
    Public Function GetCaption(toType As Object, toLanguage As Languages) As String
        Select Case toType.GetType
            Case GetType(RolesCaptions) : Return New RolesCaptionsTranslator().GetCaption(CType(toType, RolesCaptions), toLanguage)
            Case GetType(CategoriesCaptions) : Return New CategoriesCaptionsTranslator().GetCaption(CType(toType, CategoriesCaptions), toLanguage)
            ' Any other runtime type throws; a Nothing argument already fails at the GetType call
            ' above.
            Case Else : Throw New Exception(SR.ThisValueOfLanguageIsNotSupported)
        End Select
    End Function
    Public Function GetCaption(toPhrase As String, toLanguage As Languages) As String
        Return New CommonCaptionsTranslator().GetTranslation(toPhrase, toLanguage)
    End Function
End Class
