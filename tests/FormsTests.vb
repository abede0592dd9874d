Imports System.IO
Imports Xunit
Imports Telvanor.Kernel
Imports Telvanor.Forms
Imports Telvanor.Types

<Collection("Database")>
Public Class FormsTests

    ''' <summary>Runs the body on the UI thread, where the test answers the message boxes itself.</summary>
    Private Shared Sub OnUiThread(toBody As Action)
        FormsPump.OnUiThread(Sub()
                                 FormsPump.Answering = True
                                 toBody()
                             End Sub)
    End Sub

    ''' <summary>
    ''' Runs the steps one after another from a UI timer, so they act inside modal dialogs; a step
    ''' is done when it returns True.
    ''' </summary>
    Private Shared Sub RunSteps(ParamArray taSteps() As Func(Of Boolean))
        Dim lnStep As Integer = 0
        Dim loTimer As New Timer With {.Interval = 150}
        AddHandler loTimer.Tick, Sub()
                                     If lnStep < taSteps.Length AndAlso taSteps(lnStep)() Then lnStep += 1
                                     If lnStep >= taSteps.Length Then loTimer.Stop()
                                 End Sub
        loTimer.Start()
    End Sub

    Private Shared Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>The control (or other member) held under the designer field name.</summary>
    Private Shared Function Find(toOwner As Object, tcName As String) As Object
        Return toOwner.GetType().GetProperty(tcName, System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).GetValue(toOwner)
    End Function

    ''' <summary>Clicks the message box button with the caption, keeping the message.</summary>
    Private Shared Function Answer(tcButton As String, toTexts As List(Of String)) As Func(Of Boolean)
        Return Function()
                   Dim loBox = Shown(Of frmMessagebox)()
                   If loBox Is Nothing Then Return False
                   toTexts.Add(Find(loBox, "lblMessage").Text)
                   Dim laButtons = {Find(loBox, "btnFirst"), Find(loBox, "btnSecond")}.Where(Function(b) b.Visible).ToList()
                   toTexts.Add(String.Join("/", laButtons.Select(Function(b) b.Text)))
                   CType(laButtons.First(Function(b) b.Text = tcButton), Button).PerformClick()
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub MessageBoxNotificationsAndProgressShowAsKernelCallsThem()
        OnUiThread(Sub()
            Dim laTexts As New List(Of String)
            Using loHost As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .Size = New Size(400, 300)}
                loHost.Show()

                RunSteps(Answer("No", laTexts))
                Assert.Equal(DialogResult.No, Global.Telvanor.Kernel.MsgBox.Show("Delete?", MessageboxStyle.Question, MessageboxButtonsStyle.YesNo, "Title", 0))
                ' UserEditor passes zero style and buttons: still an OK box.
                RunSteps(Answer("OK", laTexts))
                Assert.Equal(DialogResult.OK, Global.Telvanor.Kernel.MsgBox.Show("Saved", 0, 0, "", 0))
                Assert.Equal({"Delete?", "Yes/No", "Saved", "OK"}, laTexts)

                NotificationBox.Show("first", MessageboxStyle.Info, "Note")
                NotificationBox.Show("second", MessageboxStyle.Warning, "Note")
                Dim laToasts = Application.OpenForms.OfType(Of frmNotification)().ToList()
                Assert.Equal(2, laToasts.Count)
                Dim loArea As Rectangle = Screen.FromPoint(loHost.Location).WorkingArea
                Assert.Equal(loArea.Height - laToasts(0).Height, laToasts(0).Top)
                Assert.Equal(laToasts(0).Top - laToasts(0).Height, laToasts(1).Top)
                NotificationBox.HideAllImmediately()
                Assert.True(laToasts.All(Function(f) f.IsDisposed))

                Global.Telvanor.Kernel.Progress.Show("Saving")
                Dim loProgress = Shown(Of frmProgress)()
                Assert.Equal("Saving", Find(loProgress, "lblMessage").Text)
                Global.Telvanor.Kernel.Progress.Hide()
                Assert.False(loProgress.Visible)
                Global.Telvanor.Kernel.Progress.Show("Loading")
                Assert.Same(loProgress, Shown(Of frmProgress)())
                Assert.Equal("Loading", Find(loProgress, "lblMessage").Text)
                Global.Telvanor.Kernel.Progress.Hide()
            End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClientWizardChecksTheDatabaseAndConfiguratorReadsItsSettingsBack()
        OnUiThread(Sub()
            Dim lcIni As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.ini")
            Dim lcSaved As String = If(File.Exists(lcIni), File.ReadAllText(lcIni), Nothing)
            File.Delete(lcIni)
            Dim lcFailed As String = Nothing
            Dim llSaveAfterFail As Boolean = True
            Dim loWizard As frmMySQLClientWizard = Nothing
            Dim laLabels As String() = Nothing
            Global.Telvanor.Kernel.App.AppTypeName = "Client"
            Try
                RunSteps(Function()
                             loWizard = Shown(Of frmMySQLClientWizard)()
                             If loWizard Is Nothing Then Return False
                             laLabels = {Find(loWizard, "ServerLabel").Text, Find(loWizard, "LoginLabel").Text}
                             Find(loWizard, "ServerBox").Text = "127.0.0.1"
                             Find(loWizard, "LoginBox").Text = "telvanor"
                             Find(loWizard, "PasswordBox").Text = "wrong"
                             CType(Find(loWizard, "CheckButton"), Button).PerformClick()
                             lcFailed = Find(loWizard, "StatusLabel").Text
                             llSaveAfterFail = Find(loWizard, "SaveButton").Enabled
                             Find(loWizard, "PasswordBox").Text = "telvanor"
                             CType(Find(loWizard, "CheckButton"), Button).PerformClick()
                             CType(Find(loWizard, "SaveButton"), Button).PerformClick()
                             If loWizard.Visible Then loWizard.Close()
                             Return True
                         End Function)
                Dim loConfigurator As New Configurator()
                ' The licence check that follows shows its refusal.
                Dim laTexts As New List(Of String)
                RunSteps(Answer("OK", laTexts))
                FormsPump.Until(Function() laTexts.Count > 0, 20000)
                FormsPump.StopTimers(loConfigurator)

                Assert.True(GlobalInstances.StopApp)
                Assert.NotEmpty(laTexts)
                Assert.False(llSaveAfterFail)
                Assert.Equal({"Сервер:", "Логин:"}, laLabels)
                Assert.Contains("denied", lcFailed)
                Assert.Contains("127.0.0.1", loConfigurator.ConnectionString)
                Assert.Contains("telvanor", loConfigurator.ConnectionString)
                Using loConnection As New MySqlConnector.MySqlConnection(loConfigurator.ConnectionString)
                    loConnection.Open()
                End Using
            Finally
                Global.Telvanor.Kernel.App.AppTypeName = Nothing
                GlobalInstances.StopApp = False
                If lcSaved Is Nothing Then File.Delete(lcIni) Else File.WriteAllText(lcIni, lcSaved)
            End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub ServerWizardClosesWithOkOnlyOnceTheFoldersAreGiven()
        OnUiThread(Sub()
            Dim laTexts As New List(Of String)
            Using loWizard As New frmMySQLServerWizard
                Dim loEditor As Object = Find(loWizard, "WorkflowEditor")
                Dim lfSave = Function() As Boolean
                                 loWizard.BeginInvoke(Sub() CType(Find(loWizard, "SaveButton"), Button).PerformClick())
                                 Return True
                             End Function
                RunSteps(Function()
                             Find(loWizard, "ServerBox").Text = "127.0.0.1"
                             Find(loWizard, "LoginBox").Text = "telvanor"
                             Find(loWizard, "PasswordBox").Text = "telvanor"
                             CType(Find(loWizard, "CheckButton"), Button).PerformClick()
                             Return True
                         End Function,
                         lfSave, Answer("OK", laTexts),
                         Function()
                             For Each lcField In {"txtInputDirectory", "txtOutputDirectory", "txtEmailAddress", "txtSmtpPort"}
                                 Find(loEditor, lcField).Text = lcField
                                 If Not FormsPump.OnScreen(Find(loEditor, lcField)) Then laTexts.Add("hidden " & lcField)
                             Next
                             Return True
                         End Function,
                         lfSave)

                Assert.Equal(DialogResult.OK, loWizard.ShowDialog())
                Assert.Single(laTexts.Where(Function(t) t = "OK"))
                Assert.DoesNotContain(laTexts, Function(t) t.StartsWith("hidden"))
                Assert.Equal({"127.0.0.1", "telvanor", "txtInputDirectory", "txtOutputDirectory", "txtEmailAddress", "txtSmtpPort"},
                             {loWizard.__GetServer(), loWizard.__GetLogin(), loWizard.__GetInputDirectory(), loWizard.__GetOutputDirectory(), loWizard.__GetEmailAddress(), loWizard.__GetSmtpPort()})
            End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub LoginStaysOpenOnAWrongPasswordAndClosesOnTheRightOne()
        OnUiThread(Sub()
            TestDb.Reset()
            Dim laTexts As New List(Of String)
            Using loLogin As New frmLogin
                Dim lfTry = Function(tcPassword As String) As Func(Of Boolean)
                                Return Function()
                                           Find(loLogin, "LoginTextBox").Text = "admin"
                                           Find(loLogin, "PasswordTextBox").Text = tcPassword
                                           loLogin.BeginInvoke(Sub() CType(Find(loLogin, "OkButton"), Button).PerformClick())
                                           Return True
                                       End Function
                            End Function
                RunSteps(lfTry("bad"), Answer("OK", laTexts), lfTry("admin"))

                Assert.Equal(DialogResult.OK, loLogin.ShowDialog())
                Assert.Equal("Incorrect login or password.", laTexts(0))
                Assert.Equal("admin", loLogin.GetUser())
            End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ActivationChecksTheFieldsAndShowsTheRefusalOfTheLicenceServer()
        OnUiThread(Sub()
            Dim laTexts As New List(Of String)
            Using loWizard As New frmActivationWizard
                Dim lfClick = Function(tcButton As String) As Func(Of Boolean)
                                  Return Function()
                                             loWizard.BeginInvoke(Sub() CType(Find(loWizard, tcButton), Button).PerformClick())
                                             Return True
                                         End Function
                              End Function
                RunSteps(Function()
                             CType(Find(loWizard, "radActivateLicense"), RadioButton).Checked = True
                             Find(loWizard, "txtEmail").Text = "not an address"
                             Find(loWizard, "txtPassword").Text = "secret"
                             Find(loWizard, "txtKey").Text = "KEY-1"
                             Return True
                         End Function,
                         lfClick("btnActivateLicense"), Answer("OK", laTexts),
                         Function()
                             Find(loWizard, "txtEmail").Text = "user@example.org"
                             Return True
                         End Function,
                         lfClick("btnActivateLicense"), Answer("OK", laTexts),
                         lfClick("btnGetFreeLicense"), Answer("OK", laTexts),
                         lfClick("btnClose"))

                Assert.Equal(DialogResult.Cancel, loWizard.ShowDialog())
                Assert.Equal("Die Email ist ungültig.", laTexts(0))
                Assert.StartsWith("Leider ist ein Fehler aufgetreten", laTexts(2))
                Assert.StartsWith("Leider ist ein Fehler aufgetreten", laTexts(4))
                Assert.True(Find(loWizard, "btnActivateLicense").Enabled)
                Assert.True(Find(loWizard, "btnGetFreeLicense").Enabled)
            End Using
                   End Sub)
    End Sub

End Class
