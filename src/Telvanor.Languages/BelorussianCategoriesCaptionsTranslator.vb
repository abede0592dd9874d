Public Class BelorussianCategoriesCaptionsTranslator
    Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String
        Select Case toType
            Case CategoriesCaptions.DocumentCategories : Return "Катэгорыі дакументаў"
            Case CategoriesCaptions.Basic : Return "Асноўныя"
            Case CategoriesCaptions.Contract : Return "Дагавор"
            Case CategoriesCaptions.Invoice : Return "Рахунак"
            Case CategoriesCaptions.Cache : Return "Кэш"
            Case CategoriesCaptions.System : Return "Сістэма"
            Case CategoriesCaptions.Archive : Return "Архіў"
            Case CategoriesCaptions.Software : Return "Праграмнае забеспячэнне"
            Case Else : Throw New Exception(BelorussianRolesCaptionsTranslator.UnknownValue)
        End Select
    End Function
End Class
