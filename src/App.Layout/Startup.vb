Imports System.Runtime.CompilerServices


Imports Telvanor.Kernel
Imports Telvanor.Types
Imports Telvanor.Forms
Imports Telvanor.Reflection
Imports Telvanor.Security
Imports Telvanor.Translator
Imports Telvanor.Languages
Imports App.Strings

''' <summary>
''' Basismodul des Telvanor-Projekts.<br/>
''' Enthält alles Zeug diverser Art, das Zeug macht.
''' </summary>
Friend Module Startup

    Public StatusText As String = String.Empty
    Public StatusDetail As String = String.Empty

    ''' <summary>
    ''' Stellt eine Instanz von <see cref="FileExecutor"/> bereit
    ''' </summary>
    Public Executor As New FileExecutor

    ''' <summary>
    ''' DEBUG: Nested Exception handling: Unhandled Exceptions
    ''' </summary>
    Private Sub UnhandledException(sender As Object, e As System.UnhandledExceptionEventArgs)
        Dim ex As Exception = CType(e.ExceptionObject, Exception)

        Dim report As String = StringTable.GetString183() & ex.Source & StringTable.GetString16()
        report &= StringTable.GetString184() & ex.Message & StringTable.GetString16()
        report &= StringTable.GetString185() & ex.StackTrace & StringTable.GetString16()

        If ex.InnerException IsNot Nothing Then
            report &= StringTable.GetString186() & ex.InnerException.Message & StringTable.GetString16()
        End If
        GlobalInstances.Logger.__Write(report, MessageType.Exception)
        GlobalInstances.Logger.__CreateBugreport(report)
    End Sub

    ''' <summary>
    ''' Progammeinstieg für das Telvanor-Projekt.
    ''' </summary>
    ''' <param name="args">Eine Array mit Programmeigenschaften, momentan nicht benötigt.</param>
    Public Sub Main(ByVal args() As String)
        ' Both calls must run before any form is created; SetCompatibleTextRenderingDefault throws
        ' once a window exists.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Using splash As New frmSplashScreen
            'Den Splashscreen initialisieren
            splash.Init()
            splash.Show()

            splash.Activate()
            ' No message loop runs yet, so Refresh paints the splash immediately.
            splash.Refresh()

            'DEBUG: Unhandled error abfangen
            ' The handler is added only without a debugger, so a debugger still breaks on
            ' unhandled errors.
            If Not Debugger.IsAttached Then AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf UnhandledException

            'Check, ob die Anwendung schon offen ist.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Count > 1 Then
                ' The splash is closed first so it does not cover the message box.
                splash.Hide()
                splash.Close()

                Telvanor.Kernel.MsgBox.Show(StringTable.GetString187(), MessageboxStyle.Stop, MessageboxButtonsStyle.OK, StringTable.GetString66(), MessageBoxDefaultButton.Button1)
                Application.Exit()

                ' Leaving here still disposes the splash through Using.
                Exit Sub
            End If

            'Präinitialisierung
            splash.Progress(10)
            GlobalInstances.Init()

            ' Init can request a stop, and then no main window is created.
            If GlobalInstances.StopApp Then Exit Sub

            splash.Progress(40)

            ' This must follow Init, since it reads the configurator.
            GlobalInstances.Language = GlobalInstances.Configurator.Language

            splash.Progress(90)

            If GlobalInstances.StopApp Then Exit Sub

            'Die Formen initialisieren
            Dim mainWindow As New MainForm
            splash.Progress(100)

            ' The splash is closed before Run, so only the main window stays.
            splash.Hide()
            splash.Close()

            'Anwendung aufrufen
            Application.Run(mainWindow)

        End Using
    End Sub

End Module
