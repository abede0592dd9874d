''' <summary>
''' Maps a RolesCaptions value, including the Roles heading, Undefined and All entries, to its
''' caption text by calling the matching method on the shared Texts.Instance object.
''' </summary>
Public Class RussianRolesCaptionsTranslator
  Public Shared Function Translate(ByVal toType As RolesCaptions)
    Select Case toType
      Case RolesCaptions.Roles
        Return Texts.Instance.RolesCaption()
      Case RolesCaptions.Administrator
        Return Texts.Instance.AdministratorCaption()
      Case RolesCaptions.Supervisor
        Return Texts.Instance.SupervisorCaption()
      Case RolesCaptions.Manager
        Return Texts.Instance.ManagerCaption()
      Case RolesCaptions.User
        Return Texts.Instance.UserCaption()
      Case RolesCaptions.Undefined
        Return Texts.Instance.UndefinedCaption()
      Case RolesCaptions.All
        Return Texts.Instance.AllCaption()
      ' A value outside the seven listed cases throws, with the message taken from Texts.Instance.
      Case Else
        Throw New Exception(Texts.Instance.UnknownValueMessage())
    End Select
  End Function
End Class
