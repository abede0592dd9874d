' Login dialog that checks credentials through Users.IsLogin when closed with OK and stays open on
' failure; on load it picks a logo by the global language, Enter in the password box acts as OK,
' and GetUser exposes the typed login.
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Types

Public Class frmLogin
#Region "Constructor"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Only an OK result is checked, so any other close skips validation.
    ''' </summary>
    Private Sub frmLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If DialogResult = DialogResult.OK Then
            Dim oUser As New Users

            If oUser.IsLogin(LoginTextBox.Text, PasswordTextBox.Text) = False Then
                MsgBox.Show("Incorrect login or password.", MessageboxStyle.Information, MessageboxButtonsStyle.OkCancel, "Invalid login", 0)
                ' Cancelling the close keeps the dialog open for another attempt.
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' French, Italian and Spanish share one logo; Brazilian Portuguese uses the same image as
        ' the default.
        Select Case GlobalInstances.Language
            Case Languages.Languages.French, Languages.Languages.Italian, Languages.Languages.Spanish
                LogoPictureBox.Image = ImageResources.Logo_EN
            Case Languages.Languages.BrazilianPortuguese
                LogoPictureBox.Image = ImageResources.Logo
            Case Languages.Languages.German
                LogoPictureBox.Image = ImageResources.logo_de
            Case Else
                LogoPictureBox.Image = ImageResources.Logo
        End Select

        LoginTextBox.Select()
    End Sub

    Private Sub PasswordTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PasswordTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            ' Going through OkButton sets its DialogResult, so the same check in frmLogin_Closing runs.
            OkButton.PerformClick()
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the text as typed, which has only been validated when the dialog closed with OK.
    ''' </summary>
    Public Function GetUser() As String
        GetUser = LoginTextBox.Text
    End Function

#End Region

End Class
