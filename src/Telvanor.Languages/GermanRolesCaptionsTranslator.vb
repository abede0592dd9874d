Option Explicit On
Option Strict On
Option Infer Off

Public Class GermanRolesCaptionsTranslator

  ''' <summary>
  ''' Returns the German caption for toType. It has the same cases as the English roles translator
  ''' but reads the C_GERMAN_ constants.
  ''' </summary>
  Public Shared Function Translate(ByVal toType As RolesCaptions) As String

    Dim roleCaption As String
    Select Case toType

      Case RolesCaptions.Roles
        roleCaption = C_GERMAN_ROLES

      Case RolesCaptions.Administrator
        roleCaption = C_GERMAN_ADMINISTRATOR

      Case RolesCaptions.Supervisor
        roleCaption = C_GERMAN_SUPERVISOR

      Case RolesCaptions.Manager
        roleCaption = C_GERMAN_MANAGER

      Case RolesCaptions.User
        roleCaption = C_GERMAN_USER

      Case RolesCaptions.Undefined
        roleCaption = C_GERMAN_UNDEFINED

      Case RolesCaptions.All
        roleCaption = C_GERMAN_ALL

      ' Values outside the listed members throw a plain Exception with the same message as
      ' the English translator.
      Case Else
        Throw New Exception(C_ROLES_CAPTION_NOT_IMPLEMENTED)

    End Select

    Return roleCaption

  End Function

End Class
