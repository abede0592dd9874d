Option Explicit On
Option Strict On
Option Infer Off

Public Class GermanRolesCaptionsTranslator

  ''' <summary>
  ''' Returns the German caption for toType. It has the same cases as the English roles translator
  ''' but reads the C_LITERAL_ constants.
  ''' </summary>
  Public Shared Function Translate(ByVal toType As RolesCaptions) As String

    Dim roleCaption As String
    Select Case toType

      Case RolesCaptions.Roles
        roleCaption = C_LITERAL_ROLES

      Case RolesCaptions.Administrator
        roleCaption = C_LITERAL_ADMINISTRATOR

      Case RolesCaptions.Supervisor
        roleCaption = C_LITERAL_SUPERVISOR

      Case RolesCaptions.Manager
        roleCaption = C_LITERAL_MANAGER

      Case RolesCaptions.User
        roleCaption = C_LITERAL_USER

      Case RolesCaptions.Undefined
        roleCaption = C_LITERAL_UNDEFINED

      Case RolesCaptions.All
        roleCaption = C_LITERAL_ALL

      ' Values outside the listed members throw a plain Exception with the same message as
      ' the English translator.
      Case Else
        Throw New Exception(C_ROLES_CAPTION_NOT_IMPLEMENTED)

    End Select

    Return roleCaption

  End Function

End Class
