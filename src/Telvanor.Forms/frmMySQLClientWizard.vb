Imports Telvanor.Kernel
Imports Telvanor.Types.TypeHelper
Imports Telvanor.Security.Access
Imports Telvanor.Controls
Imports Telvanor.Types
Imports Telvanor.Languages
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports MySqlConnector

''' <summary>
''' Форма ввода настроек подключения к серверу MySQL 
''' </summary>
''' <remarks></remarks>
Public Class frmMySQLClientWizard
    Implements __mysqlclientwizardform

    ''' <summary>
    ''' Конструктор
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Этот вызов необходим для конструктора форм Windows Forms.
        InitializeComponent()

        ' In design mode the text stays as set in the designer. For the WebServer role the notice
        ' names Clickhouse instead. The replacement only matches while the designer text still
        ' contains "MySQL SERVER".
        If Not Me.DesignMode Then
            If App.GetAppType = AppType.WebServer Then
                Me.AttentionLabel.Text = Me.AttentionLabel.Text.Replace("MySQL SERVER", "Clickhouse")
            End If
        End If
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub
    Private Sub BtnCheck_Click(sender As Object, e As EventArgs) Handles CheckButton.Click
        Me.StatusLabel.Text = "Проверяем параметры подключения..."

        ' The test connects to the mysql schema, so it succeeds only if this login may open that
        ' schema.
        Dim lcConnectionString = "Database=mysql;" & "Data Source=" & Me.ServerBox.Text & ";User Id=" & Me.LoginBox.Text & ";Password=" & Me.PasswordBox.Text & ";charset=utf8;convertzerodatetime=True;Allow Zero Datetime=True;"

        Try

            ' Opening the connection is the whole test. No query is run, and the Using blocks
            ' close the connection at once.
            Using cmd As New MySqlCommand
                Using sqlConn As New MySqlConnection(lcConnectionString)
                    cmd.Connection = sqlConn
                    cmd.Connection.Open()
                End Using
            End Using
        Catch ex As Exception
            ' A failed test disables Save again, even after an earlier success. Save closes the
            ' dialog with OK.
            Me.SaveButton.Enabled = False
            Me.StatusLabel.StateCommon.TextColor = Color.Red
            Me.StatusLabel.Text = New Translator().GetCaption("Проверка не пройдена. Текст ошибки: ", GlobalInstances.Language) & ex.Message
            Exit Sub
        End Try

        Me.StatusLabel.StateCommon.TextColor = Color.Green
        Me.StatusLabel.Text = New Translator().GetCaption("Проверка пройдена. Сохраните изменения.", GlobalInstances.Language)
        Me.SaveButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Обратный вызов - возвращает введенное поьзователем значение Login
    ''' </summary>
    ''' <returns>Тип данных: ТекстоваяСтрока</returns>
    ''' <remarks></remarks>
    Public Function __GetLogin() As String Implements __mysqlclientwizardform.__GetLogin
        ' Returns the box text as it is when called.
        Return Me.LoginBox.Text
    End Function

    ''' <summary>
    ''' Обратный вызов - возвращает введенное пользователем значение Password
    ''' </summary>
    ''' <returns>Тип данных: ТекстоваяСтрока</returns>
    ''' <remarks></remarks>
    Public Function __GetPassword() As String Implements __mysqlclientwizardform.__GetPassword
        Return Me.PasswordBox.Text
    End Function

    ''' <summary>
    ''' Обратный вызов - возвращает введенное значение MySQL-сервера
    ''' </summary>
    ''' <returns>Тип данных: ТекстоваяСтрока</returns>
    ''' <remarks></remarks>
    Public Function __GetServer() As String Implements __mysqlclientwizardform.__GetServer
        Return Me.ServerBox.Text
    End Function

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub

    End Sub
End Class
