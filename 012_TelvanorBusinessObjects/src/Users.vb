Imports Telvanor.Security

Public Class User
    Inherits Entity

    Private _Password As String = String.Empty

    Public ReadOnly Property Pk_id As Integer
    Public Property Name As String = String.Empty
    Public Property Output_Directory As String = String.Empty
    Public Property Email As String = String.Empty
    Public Property Fk_Role As Integer

    ''' <summary>
    ''' Reads the stored (encrypted) password; a value set is encrypted first.
    ''' </summary>
    Public Property Password As String
        Get
            Return _Password
        End Get
        Set(value As String)
            Using loEncryptor As New Encryptor
                _Password = loEncryptor.Encrypt(value)
            End Using
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Takes the password in its stored (encrypted) form.
    ''' </summary>
    Public Sub New(tnPk_id As Integer, tcName As String, tcPassword As String, tcOutput_Directory As String, tcEmail As String, tnFk_Role As Integer)
        Pk_id = tnPk_id
        Name = tcName
        _Password = tcPassword
        Output_Directory = tcOutput_Directory
        Email = tcEmail
        Fk_Role = tnFk_Role
    End Sub

    ''' <summary>
    ''' Role 1 is the administrator role.
    ''' </summary>
    Public Function IsAdministrator() As Boolean
        Return Fk_Role = 1
    End Function

    Public Shared Function GetColumns() As DataGridViewColumn()
        Return {New DataGridViewTextBoxColumn With {.Name = "Pk_id", .DataPropertyName = "Pk_id", .HeaderText = "Pk_id", .Visible = False},
                New DataGridViewTextBoxColumn With {.Name = "Name", .DataPropertyName = "Name", .HeaderText = "Name", .Width = 150},
                New DataGridViewTextBoxColumn With {.Name = "Email", .DataPropertyName = "Email", .HeaderText = "Email", .Width = 150},
                New DataGridViewTextBoxColumn With {.Name = "Output_Directory", .DataPropertyName = "Output_Directory", .HeaderText = "Output_Directory", .Width = 200}}
    End Function
End Class

Public Class Users
    Public Property Items As New List(Of User)

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Function Item(tnIndex As Integer) As User
        Return Items(tnIndex)
    End Function

    Public Sub GetAll()
        Items = Db.Load(Of User, User)("SELECT * FROM users ORDER BY pk_id")
    End Sub

    Public Sub GetById(tnId As Integer)
        Items = Db.Load(Of User, User)("SELECT * FROM users WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub GetByName(tcName As String)
        Items = Db.Load(Of User, User)("SELECT * FROM users WHERE name=@p0 ORDER BY pk_id", tcName)
    End Sub

    Public Sub GetByRoleID(tnRoleId As Integer)
        Items = Db.Load(Of User, User)("SELECT * FROM users WHERE fk_role=@p0 ORDER BY pk_id", tnRoleId)
    End Sub

    Public Function CountInDataBase() As Integer
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM users"))
    End Function

    ''' <summary>
    ''' A new user (empty password) placed in Items; Save stores it.
    ''' </summary>
    Public Function Add() As User
        Dim loUser As New User With {.Password = String.Empty}
        Items.Add(loUser)
        Return loUser
    End Function

    Public Sub DeleteById(tnId As Integer)
        Db.Execute("DELETE FROM users WHERE pk_id=@p0", tnId)
        Items.RemoveAll(Function(u) u.Pk_id = tnId)
    End Sub

    ''' <summary>
    ''' True when a user of that name has that password.
    ''' </summary>
    Public Function IsLogin(tcLogin As String, tcPassword As String) As Boolean
        GetByName(tcLogin)
        Using loEncryptor As New Encryptor
            For Each loUser As User In Items
                Try
                    If loEncryptor.Decrypt(loUser.Password) = tcPassword Then Return True
                Catch ex As Exception
                End Try
            Next
        End Using
        Return False
    End Function

    Public Sub Save()
        Db.Save("users", Items)
    End Sub
End Class

Public Class Role
    Inherits Entity

    Public ReadOnly Property Pk_id As Integer
    Public Property Name As String = String.Empty
    ''' <summary>
    ''' Comma-separated ids of the categories the role's users see.
    ''' </summary>
    Public Property Category_Access As String = String.Empty

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tcName As String, tcCategory_Access As String)
        Pk_id = tnPk_id
        Name = tcName
        Category_Access = tcCategory_Access
    End Sub
End Class

Public Class Roles
    Public Property Items As New List(Of Role)

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Sub GetAll()
        Items = Db.Load(Of Role, Role)("SELECT * FROM roles ORDER BY pk_id")
    End Sub

    Public Sub GetById(tnId As Integer)
        Items = Db.Load(Of Role, Role)("SELECT * FROM roles WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub Save()
        Db.Save("roles", Items)
    End Sub
End Class
