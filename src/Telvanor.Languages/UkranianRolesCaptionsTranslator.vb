''' <summary>
''' Returns a caption from My.Resources for each RolesCaptions value, including Undefined and All,
''' through a Shared Translate method that keeps no state. The result is typed Object rather than
''' String, so callers that need text must convert it. Any value without its own Case raises a plain
''' Exception carrying the unrecognizedType resource message.
''' </summary>
Public Class UkranianRolesCaptionsTranslator

    Public Shared Function Translate(ByVal toType As RolesCaptions) As Object

        Select Case toType

            Case RolesCaptions.Roles
                Return My.Resources.roles

            Case RolesCaptions.Administrator
                Return My.Resources.administratorRole

            Case RolesCaptions.Supervisor
                Return My.Resources.supervisorRole

            Case RolesCaptions.Manager
                Return My.Resources.managerRole

            Case RolesCaptions.User
                Return My.Resources.userRole

            Case RolesCaptions.Undefined
                Return My.Resources.undefinedRole

            Case RolesCaptions.All
                Return My.Resources.allRoles

            Case Else
                Throw New Exception(My.Resources.unrecognizedType)

        End Select

    End Function

End Class
