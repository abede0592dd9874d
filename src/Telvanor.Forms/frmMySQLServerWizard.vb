Imports Telvanor.Kernel
Imports Telvanor.Languages
Imports MySqlConnector
Imports Telvanor.Reflection.Reflection.Telvanor.Forms

''' <summary>
''' Setup wizard of the Server role: the database login is checked as in the web-server wizard,
''' then the folders and mail settings are entered; Save closes with OK only when they are valid.
''' </summary>
Public Class frmMySQLServerWizard
    Implements __mysqlserverwizardform

    ' The workflow editor writes every edit through to this configurator; the getters read it.
    Private ReadOnly _Configurator As New Telvanor.Kernel.Configurator(True)

    Private Sub CheckButton_Click(sender As Object, e As EventArgs) Handles CheckButton.Click
        StatusLabel.Text = My.labels.wbi_checking_database_connection
        Dim builder As New MySqlConnectionStringBuilder("Persist Security Info=true;Connection Reset=false;Charset=utf8;Connect Timeout=20;Database=mysql")
        builder.Server = ServerBox.Text
        builder.UserID = LoginBox.Text
        builder.Password = PasswordBox.Text

        Try
            Using mysql As New MySqlConnection(builder.ConnectionString)
                mysql.Open()
            End Using
        Catch ex As Exception
            SaveButton.Enabled = False
            StatusLabel.StateCommon.TextColor = Color.Red
            StatusLabel.Text = New Languages.Translator().GetCaption(My.labels.wbi_fail_database_connection, GlobalInstances.Language) & ex.Message
            Exit Sub
        End Try

        StatusLabel.StateCommon.TextColor = Color.Green
        StatusLabel.Text = New Languages.Translator().GetCaption(My.labels.wbi_database_connection_success, GlobalInstances.Language)
        MainPanel.Visible = False
        SettingsPanel.Visible = True
        WorkflowEditor.Init(_Configurator)
        SaveButton.Enabled = True
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' IsValid tells the user what is missing.
        If WorkflowEditor.IsValid() Then
            DialogResult = DialogResult.OK
        End If
    End Sub

    Public Function __GetServer() As String Implements __mysqlserverwizardform.__GetServer
        Return ServerBox.Text
    End Function

    Public Function __GetLogin() As String Implements __mysqlserverwizardform.__GetLogin
        Return LoginBox.Text
    End Function

    Public Function __GetPassword() As String Implements __mysqlserverwizardform.__GetPassword
        Return PasswordBox.Text
    End Function

    Public Function __GetInputDirectory() As String Implements __mysqlserverwizardform.__GetInputDirectory
        Return _Configurator.InputDirectory
    End Function

    Public Function __GetOutputDirectory() As String Implements __mysqlserverwizardform.__GetOutputDirectory
        Return _Configurator.OutputDirectory
    End Function

    Public Function __GetEmailAddress() As String Implements __mysqlserverwizardform.__GetEmailAddress
        Return _Configurator.EmailAddress
    End Function

    Public Function __GetEmailPassword() As String Implements __mysqlserverwizardform.__GetEmailPassword
        Return _Configurator.EmailPassword
    End Function

    Public Function __GetSmtpServer() As String Implements __mysqlserverwizardform.__GetSmtpServer
        Return _Configurator.SmtpServer
    End Function

    Public Function __GetSmtpPort() As String Implements __mysqlserverwizardform.__GetSmtpPort
        Return _Configurator.SmtpPort
    End Function

    Public Function __GetImapServer() As String Implements __mysqlserverwizardform.__GetImapServer
        Return _Configurator.ImapServer
    End Function

    Public Function __GetImapPort() As String Implements __mysqlserverwizardform.__GetImapPort
        Return _Configurator.ImapPort
    End Function
End Class
