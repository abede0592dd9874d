Public Class BelorussianRolesCaptionsTranslator
    Friend Const UnknownValue As String = "Невядомае значэнне."

    Public Shared Function Translate(ByVal toType As RolesCaptions) As String
        Select Case toType
            Case RolesCaptions.Roles : Return "Ролі"
            Case RolesCaptions.Administrator : Return "Адміністратар"
            Case RolesCaptions.Supervisor : Return "Кіраўнік"
            Case RolesCaptions.Manager : Return "Менеджар"
            Case RolesCaptions.User : Return "Карыстальнік"
            Case RolesCaptions.Undefined : Return "Не вызначана"
            Case RolesCaptions.All : Return "Усе"
            Case Else : Throw New Exception(UnknownValue)
        End Select
    End Function
End Class
