Public Class SpanishRolesCaptionsTranslator

	Public Shared Function Translate(ByVal toType As RolesCaptions)
		Select Case toType
			Case RolesCaptions.Roles : Return My.Spanish.Roles
			Case RolesCaptions.Administrator : Return My.Spanish.AdministratorRole
			Case RolesCaptions.Supervisor : Return My.Spanish.SupervisorRole
			Case RolesCaptions.Manager : Return My.Spanish.ManagerRole
			Case RolesCaptions.User : Return My.Spanish.UserRole
			' Undefined still returns a caption; only values outside the listed members
			' reach the exception below.
			Case RolesCaptions.Undefined : Return My.Spanish.Undefined
			Case RolesCaptions.All : Return My.Spanish.AllRoles
			Case Else : Throw New Exception(My.Spanish.EnumTypeError)
		End Select
	End Function

End Class
