Option Explicit On
Option Strict On
Option Infer Off

Public Class EnglishRolesCaptionsTranslator

  ''' <summary>
  ''' Returns the English caption for toType. Undefined has its own caption, so only values
  ''' outside the listed members throw.
  ''' </summary>
  Public Shared Function Translate(ByVal toType As RolesCaptions) As String

    Dim roleCaption As String
    Select Case toType

      Case RolesCaptions.Roles
        roleCaption = C_ROLES

      Case RolesCaptions.Administrator
        roleCaption = C_ADMINISTRATOR

      Case RolesCaptions.Supervisor
        roleCaption = C_SUPERVISOR

      Case RolesCaptions.Manager
        roleCaption = C_MANAGER

      Case RolesCaptions.User
        roleCaption = C_USER

      Case RolesCaptions.Undefined
        roleCaption = C_UNDEFINED

      Case RolesCaptions.All
        roleCaption = C_ALL

      ' Each new RolesCaptions member needs a case here.
      Case Else
        Throw New Exception(C_ROLES_CAPTION_NOT_IMPLEMENTED)

    End Select

    Return roleCaption

  End Function

End Class
