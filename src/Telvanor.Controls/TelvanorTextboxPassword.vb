''' <summary>
''' Wraps a password box and a show button as one control. Text reads and writes the inner box,
''' Editable mirrors its flag onto the box's read-only state, and each edit is forwarded as Changed.
''' Each click of the button flips masking and swaps its image between the first two list entries.
''' </summary>
Public Class TelvanorTextboxPassword
    Public Event Changed(ByVal sender As Object, ByVal e As System.EventArgs)

    Private _writable As Boolean = False
    Public Property Editable() As Boolean
        Get
            Return _writable
        End Get
        Set(ByVal value As Boolean)
            _writable = value
            txtPassword.ReadOnly = Not _writable
        End Set
    End Property

    Public Overloads Overrides Property Text() As String
        Get
            Return txtPassword.Text
        End Get
        Set(ByVal Value As String)
            txtPassword.Text = Value
        End Set
    End Property

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShow.Click
        ' The masked state is read from UseSystemPasswordChar alone, so each click inverts it.
        If txtPassword.UseSystemPasswordChar = True Then
            txtPassword.UseSystemPasswordChar = False
            btnShow.Values.Image = ImageList1.Images(1)
            txtPassword.PasswordChar = ControlChars.NullChar
        Else
            txtPassword.UseSystemPasswordChar = True
            btnShow.Values.Image = ImageList1.Images(0)
            txtPassword.PasswordChar = "●"c
        End If
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassword.TextChanged
        RaiseEvent Changed(Me, New EventArgs)
    End Sub
End Class
