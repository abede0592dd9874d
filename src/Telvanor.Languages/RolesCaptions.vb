''' <summary>
''' Lists caption keys for user roles, numbered from 0 in listed order, so Roles is 0 and All is 6.
''' </summary>
Public Enum RolesCaptions
Roles
Administrator
Supervisor
Manager
User
Undefined
All
End Enum
