Imports System.Windows.Forms
Imports Xunit
Imports Telvanor.Kernel

<Assembly: TestFramework("Telvanor.Tests.UiTestFramework", "Telvanor.Tests")>

Public Class StartTests

    ''' <summary>
    ''' The start path of the Screenshot role: the first Init writes the INI (no wizard), the next
    ''' start reads it, MainForm offers the role's screens and closes once StopApp is set.
    ''' </summary>
    <Fact>
    Public Sub ScreenshotRoleStartsAndClosesOnStop()
        Global.Telvanor.Kernel.App.AppTypeName = "Screenshot"
        Dim lcIni = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Configurator).Assembly.CodeBase).LocalPath), "settings.ini")
        Try
            IO.File.Delete(lcIni)
            GlobalInstances.StopApp = False
            FormsPump.OnUiThread(Sub()
                                     GlobalInstances.Init()
                                     FormsPump.StopTimers(GlobalInstances.Configurator)
                                     Assert.True(IO.File.Exists(lcIni))
                                     GlobalInstances.Init()
                                     FormsPump.StopTimers(GlobalInstances.Configurator)
                                     Using loMain As New Global.App.Layout.MainForm
                                         Assert.Equal({"Capture region", "Capture window", "Preferences", "About"}, MenuTexts(loMain))
                                         loMain.Show()
                                         ' The refused licence sets StopApp.
                                         FormsPump.Until(Function() Not loMain.Visible, 30000)
                                         Assert.True(GlobalInstances.StopApp)
                                         Assert.False(loMain.Visible)
                                     End Using
                                 End Sub)
        Finally
            GlobalInstances.StopApp = False
            Global.Telvanor.Kernel.App.AppTypeName = Nothing
        End Try
    End Sub

    <Theory>
    <InlineData("Client", "Documents|Settings|Logs|Cache|About")>
    <InlineData("Server", "Tasks|Logs|Roles and users|Rules|Statuses|Documents|Settings|Cache|About")>
    <InlineData("WebServer", "Settings|About")>
    Public Sub EachRoleHasItsScreens(tcRole As String, tcItems As String)
        Global.Telvanor.Kernel.App.AppTypeName = tcRole
        Try
            FormsPump.OnUiThread(Sub()
                                     Using loMain As New Global.App.Layout.MainForm
                                         Assert.Equal(tcItems.Split("|"c), MenuTexts(loMain))
                                     End Using
                                 End Sub)
        Finally
            Global.Telvanor.Kernel.App.AppTypeName = Nothing
        End Try
    End Sub

    Private Shared Function MenuTexts(toForm As Form) As String()
        Return toForm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).Select(Function(o) o.Text).ToArray()
    End Function
End Class

''' <summary>
''' Starts the UI thread before any test runs, so that it makes the process's first WinForms control.
''' </summary>
Public Class UiTestFramework
    Inherits Xunit.Sdk.XunitTestFramework
    Public Sub New(toSink As Xunit.Abstractions.IMessageSink)
        MyBase.New(toSink)
        FormsPump.Start()
    End Sub
End Class

''' <summary>
''' The one UI thread with a message loop that every test making WinForms controls runs on, as in
''' the program: under mono a BackgroundWorker (the licence check) answers on the thread that made
''' the first control. Message boxes are closed unless the test answers them (Answering), every
''' form once a body overruns its time; exceptions of event handlers are kept in Errors.
''' </summary>
Friend Module FormsPump
    Friend Answering As Boolean
    Friend ReadOnly Errors As New List(Of Exception)
    Private mlExpired As Boolean
    Private moBody As IAsyncResult
    Private ReadOnly moHost As Form = StartHost()

    Private Function StartHost() As Form
        Dim loHost As Form = Nothing
        Dim loReady As New Threading.ManualResetEvent(False)
        Dim loThread As New Threading.Thread(Sub()
                                                 AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                                                 loHost = New Form With {.ShowInTaskbar = False}
                                                 Dim lnHandle = loHost.Handle
                                                 Dim loCloser As New Timer With {.Interval = 100, .Enabled = True}
                                                 AddHandler loCloser.Tick, Sub()
                                                                               For Each loForm In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot loHost AndAlso Not f.InvokeRequired AndAlso (mlExpired OrElse Not Answering AndAlso f.GetType().Name = "frmMessagebox")).ToList()
                                                                                   loForm.Close()
                                                                               Next
                                                                           End Sub
                                                 loReady.Set()
                                                 Application.Run()
                                             End Sub) With {.IsBackground = True}
        loThread.SetApartmentState(Threading.ApartmentState.STA)
        loThread.Start()
        loReady.WaitOne()
        Return loHost
    End Function

    ''' <summary>
    ''' Also gives ALSA a null sound device unless one is configured: a message box plays a system
    ''' sound, and with no sound card mono's player spins on a pool thread for ever.
    ''' </summary>
    Friend Sub Start()
        If Environment.GetEnvironmentVariable("ALSA_CONFIG_PATH") Is Nothing Then
            Dim lcConfig = IO.Path.Combine(IO.Path.GetTempPath(), "telvanor-tests-alsa.conf")
            IO.File.WriteAllText(lcConfig, "pcm.!default { type null }" & vbLf)
            Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", lcConfig)
        End If
        If moHost Is Nothing Then Throw New InvalidOperationException("No UI thread")
    End Sub

    ''' <summary>Runs the body on the UI thread; it fails after tnSeconds, once every form is closed.</summary>
    Friend Sub OnUiThread(toBody As Action, Optional tnSeconds As Integer = 120)
        If moBody IsNot Nothing AndAlso Not moBody.IsCompleted Then Throw New TimeoutException("The UI thread is still held by an earlier test.")
        Dim loError As Exception = Nothing
        Errors.Clear()
        moBody = moHost.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              toBody()
                                                          Catch ex As Exception
                                                              loError = ex
                                                          Finally
                                                              Answering = False
                                                          End Try
                                                      End Sub))
        If Not moBody.AsyncWaitHandle.WaitOne(tnSeconds * 1000) Then
            mlExpired = True
            moBody.AsyncWaitHandle.WaitOne(10000)
            mlExpired = False
            Throw New TimeoutException($"The test ran longer than {tnSeconds} s on the UI thread.")
        End If
        If loError IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(loError).Throw()
    End Sub

    ''' <summary>Runs the messages until the condition holds or the time is over.</summary>
    Friend Sub Until(toDone As Func(Of Boolean), tnMilliseconds As Integer)
        Dim loWatch = Stopwatch.StartNew()
        Do Until toDone() OrElse loWatch.ElapsedMilliseconds > tnMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The designer member of that name (property or field, own or inherited).</summary>
    Friend Function Find(toOwner As Object, tcName As String) As Object
        Const FLAGS As System.Reflection.BindingFlags = System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.DeclaredOnly
        Dim loType As Type = toOwner.GetType()
        Do
            Dim loProperty = loType.GetProperty(tcName, FLAGS)
            If loProperty IsNot Nothing Then Return loProperty.GetValue(toOwner)
            Dim loField = loType.GetField(tcName, FLAGS)
            If loField IsNot Nothing Then Return loField.GetValue(toOwner)
            loType = loType.BaseType
        Loop
    End Function

    ''' <summary>True when no parent cuts the control off, so a user sees and reaches it.</summary>
    Friend Function OnScreen(toControl As Control) As Boolean
        Dim loBounds = toControl.RectangleToScreen(toControl.ClientRectangle)
        Dim loParent = toControl.Parent
        Do While loParent IsNot Nothing
            If Not loParent.RectangleToScreen(loParent.ClientRectangle).Contains(loBounds) Then Return False
            loParent = loParent.Parent
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Stops the timers the object holds, also those of its Configurators (the licence check that
    ''' has answered would otherwise answer again each minute, during later tests).
    ''' </summary>
    Friend Sub StopTimers(toObject As Object)
        Dim loType = toObject?.GetType()
        Do While loType IsNot Nothing
            For Each loField In loType.GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.DeclaredOnly)
                Dim loValue = loField.GetValue(toObject)
                If TypeOf loValue Is Timer Then CType(loValue, Timer).Enabled = False
                If TypeOf loValue Is Configurator Then StopTimers(loValue)
            Next
            loType = loType.BaseType
        Loop
    End Sub
End Module
