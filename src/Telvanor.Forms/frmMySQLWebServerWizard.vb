' A wizard form that first checks MySQL credentials by opening a connection to the "mysql"
' database, then switches to a settings panel where two editor controls collect software and web
' host settings. Each editor's Changed event refreshes its own validity flag, and Save is enabled
' only when both flags are true. The editors are given the shared configurator only after a
' successful connection check. The interface getters return the editors' values and the raw
' connection fields.
Imports Telvanor.Kernel
Imports Telvanor.Languages
Imports MySqlConnector
Imports Telvanor.Controls
Imports Telvanor.Reflection.Reflection.Telvanor.Forms

Partial Public Class frmMySQLWebServerWizard
    Implements __MySQLWebServerWizardForm

    ''' <summary>
    ''' Created once per form and passed to both editors in CheckButton_Click.
    ''' </summary>
    Private ReadOnly _Configurator As New Telvanor.Kernel.Configurator(True)
    ''' <summary>
    ''' Both flags start false, so Save stays disabled until each editor has raised Changed with a
    ''' valid state.
    ''' </summary>
    Private is_valid_thirdpartysoftware As Boolean = False
    Private is_valid_websettings As Boolean = False

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()
        If Not DesignMode Then
            ' For a service build, the description swaps the local host caption for the corporate
            ' one.
            If App.GetAppType = AppType.Service Then
                Me.DescriptionLabel.Text = Me.DescriptionLabel.Text.Replace(My.labels.webhost_local, My.labels.webhost_corporate)
            End If
        End If
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    Private Sub UpdateSaveButton()
        If is_valid_websettings And is_valid_thirdpartysoftware Then

            SaveButton.Enabled = True
        Else
            SaveButton.Enabled = False
        End If
    End Sub

    Private Sub CheckButton_Click(sender As Object, e As EventArgs) Handles CheckButton.Click

        StatusLabel.Text = My.labels.wbi_checking_database_connection
        ' The server, login and password come from the text boxes and are set on top of these
        ' fixed options, which include a 20-second timeout.
        Dim builder As New MySqlConnectionStringBuilder("Persist Security Info=true;Connection Reset=false;Charset=utf8;Connect Timeout=20;Database=mysql")
        builder.Server = ServerBox.Text
        builder.UserID = LoginBox.Text
        builder.Password = PasswordBox.Text

        Try
            ' Opening the connection only proves that the credentials work. The Using blocks close
            ' it right away, and any failure goes to the Catch.
            Using cmd As New MySqlCommand
                Using mysql As New MySqlConnection(builder.ConnectionString)

                    cmd.Connection = mysql
                    cmd.Connection.Open()

                End Using
            End Using
        Catch ex As Exception

            ' On failure, the translated failure caption is shown followed by the exception
            ' message, and Exit Sub keeps the main panel visible.
            SaveButton.Enabled = False
            StatusLabel.StateCommon.TextColor = Color.Red
            StatusLabel.Text = New Languages.Translator().GetCaption(My.labels.wbi_fail_database_connection, GlobalInstances.Language) & ex.Message
            Exit Sub

        End Try

        'проверка пройдена

        'меняем экраны
        StatusLabel.StateCommon.TextColor = Color.Green

        StatusLabel.Text = New Languages.Translator().GetCaption(My.labels.wbi_database_connection_success, GlobalInstances.Language)

        ' The panels are switched and the editors initialized only on the success path.
        MainPanel.Visible = False
        SettingsPanel.Visible = True
        Me.SoftwareEditor.Init(_Configurator)
        Me.WebEditor.Init(_Configurator)

    End Sub

    Private Sub frmMySQLWebServerWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Return


    End Sub

    Private Sub SoftwareEditor2_Changed() Handles SoftwareEditor.Changed
        ' Both Changed handlers store the editor's result and then recompute the Save state from
        ' both flags.
        is_valid_thirdpartysoftware = SoftwareEditor.IsValid(True)
        UpdateSaveButton()
    End Sub

    Private Sub WebEditor_Changed() Handles WebEditor.Changed
        is_valid_websettings = WebEditor.IsValid(True)
        UpdateSaveButton()
    End Sub

    Public Function __GetLibreOffice() As String Implements __MySQLWebServerWizardForm.__GetLibreOffice
        Return SoftwareEditor.GetLibreOffice
    End Function

    Public Function __GetImageMagick() As String Implements __MySQLWebServerWizardForm.__GetImageMagick
        Return SoftwareEditor.GetImageMagick()
    End Function

    Public Function __GetIP() As String Implements __MySQLWebServerWizardForm.__GetIP
        Return WebEditor.GetIP
    End Function

    Public Function __GetPort() As String Implements __MySQLWebServerWizardForm.__GetPort
        Return WebEditor.GetPort
    End Function

    ''' <summary>
    ''' These three getters return the text boxes as typed, which can differ from the values last
    ''' checked if a box was edited after the check.
    ''' </summary>
    Public Function __GetLogin() As String Implements __MySQLWebServerWizardForm.__GetLogin
        Return LoginBox.Text
    End Function

    Public Function __GetPassword() As String Implements __MySQLWebServerWizardForm.__GetPassword
        Return PasswordBox.Text
    End Function

    Public Function __GetServer() As String Implements __MySQLWebServerWizardForm.__GetServer
        Return ServerBox.Text
    End Function

End Class
