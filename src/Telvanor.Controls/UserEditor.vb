' Binds a user object to an editing form: Init loads it into the boxes, edits are copied straight
' back into the same object, and IsValid checks required fields and name uniqueness.
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Types

''' <summary>
''' Editor for <b>User</b></summary>
Partial Public Class UserEditor
    Inherits TelvanorControl

#Region " Declarations "

    ''' <summary>
    ''' True while Init fills the boxes, so their change events neither write back nor mark the
    ''' editor dirty.
    ''' </summary>
    Private _Initializing As Boolean
    Private _User As Telvanor.BusinessObjects.User

#End Region

#Region " Public Events "

    Public Shadows Event Changed()

#End Region

#Region " Control Events "
    ''' <summary>
    ''' A change in any one box copies all four values back, so the object matches the form after
    ''' every edit.
    ''' </summary>
    Private Sub Control_Changed(sender As Object, e As EventArgs) Handles txtName.TextChanged, txtOutputFolder.Changed, txtPassword.Changed, txtEmail.TextChanged
        If _Initializing = False Then
            _User.Name = txtName.Text
            _User.Password = txtPassword.Text
            _User.Output_Directory = txtOutputFolder.Text
            _User.Email = txtEmail.Text

            Me.IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

#End Region

#Region " Public Methods"

    Public Sub Init(ByVal toUser As Telvanor.BusinessObjects.User)
        _Initializing = True

        _User = toUser
        txtName.Text = _User.Name
        Using xCrypto As New Telvanor.Security.Encryptor
            txtPassword.Text = xCrypto.Decrypt(_User.Password)
        End Using
        txtOutputFolder.Text = _User.Output_Directory
        txtEmail.Text = _User.Email

        ' Cleared after loading so a freshly loaded user counts as unchanged.
        Me.IsDirty = False

        _Initializing = False
    End Sub
    Public Function IsValid() As Boolean

        If String.IsNullOrEmpty(txtName.Text) Then
            MsgBox.Show(a.s.ame, 0, 0, a.s.afn, 0)
            Return False
        End If

        If String.IsNullOrEmpty(txtPassword.Text) Then
            MsgBox.Show(a.s.atm, 0, 0, a.s.afn, 0)
            Return False
        End If

        Dim xUsers As New Telvanor.BusinessObjects.Users
        xUsers.GetByName(txtName.Text)
        ' A match whose key equals the edited user's own key is allowed, so keeping an unchanged
        ' name passes.
        If xUsers.Items.Count > 0 Then
            If xUsers.Items(0).Pk_id <> _User.Pk_id Then
                MsgBox.Show(a.s.atn, 0, 0, a.s.afn, 0)
                Return False
            End If
        End If

        Return True

    End Function

#End Region

End Class
