' Holds the process-wide state shared by the client, service and screenshot modes: the current
' user, configuration, language, logger, mail client, theme manager and the service's document
' queue. Init must run first. It loads the logger and configuration and applies the theme. For the
' service it also creates the mail client, the Queue and Tasks lists and a 30-second TasksTimer.
' On each tick of that timer, pending tasks from storage become queued documents, and the queue is
' held below three entries.
Imports System.Drawing.Printing
Imports Telvanor.Languages
Imports Telvanor.ObjectFactory
Imports Telvanor.Reflection
Imports Telvanor.Reflection.Reflection.Telvanor.Logs
Imports Telvanor.Reflection.Reflection.Telvanor.Mail
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Reflection.Reflection.Telvanor.Controls
Imports Telvanor.Security
Imports Telvanor.ThemePalettes
Imports Telvanor.Types
Imports Krypton.Toolkit
Imports NTwain

Public Module GlobalInstances
    Public User As String = String.Empty
    Public UserId As Integer
    Public Configurator As Configurator
    Public Language As Languages.Languages = Languages.Languages.English
    Public Lock As New Object()
    Public StopApp As Boolean = False
    Public LicenseType As LicenseType = LicenseType.Free
    Public MailClient As __mailer
    ''' <summary>
    ''' Once enabled, this timer fires every 60 seconds and asks the mail client to check for mail,
    ''' so MailClient must already be set; Init sets it only for the service.
    ''' </summary>
    Public WithEvents MailTimer As New Timer With {
        .Interval = 60000
    }
    ''' <summary>
    ''' It is declared WithEvents so that the Tick handler below stays attached when Init later
    ''' assigns a new Timer to it.
    ''' </summary>
    Public WithEvents TasksTimer As Timer
    Public Queue As List(Of __document)
    Public Tasks As List(Of __taskforgrid)
    Public Logger As __logger
    Public RulesCount As Integer = 0
    Public UsersCount As Integer = 0
    Public KryptonManager As KryptonManager = New KryptonManager
    Public FileWatcher As FileWatcher
    Public TwainSession As TwainSession = Nothing

    Private Sub TimerHandler(sender As Object, e As EventArgs) Handles MailTimer.Tick
        MailClient.__CheckMails()
    End Sub

    Private Sub TasksTimerHandler(sender As Object, e As EventArgs) Handles TasksTimer.Tick
        ' While any task is already listed in Tasks, this tick does nothing.
        If Tasks.Count > 0 Then
            Return
        End If

        Dim loTasks As __tasks = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_BUSINESS_OBJECTS, CLASSES_BUSINESS_OBJECTS.CLASS_TASKS, Nothing)

        loTasks.__GetAll()

        If loTasks.__Items.Count = 0 Then Return
        For lnCountTasks As Integer = 0 To loTasks.__Items.Count - 1
            Dim llQueued As Boolean = False
            ' A task whose document is already in the queue is skipped, matched by primary key.
            For Each loDocument As __document In Queue
                If loDocument.__Pk_id = loTasks.__Items(lnCountTasks).__Fk_Document Then
                    llQueued = True
                    Exit For
                End If
            Next

            ' At most three documents are admitted; for example, with two queued, one more is
            ' added on this tick and the remaining tasks wait for a later tick.
            If llQueued = False And Queue.Count < 3 Then
                Dim loDocuments As __documents = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_BUSINESS_OBJECTS, CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENTS, Nothing)

                loDocuments.__GetById(loTasks.__Items(lnCountTasks).__Fk_Document)

                If loDocuments.__Items.Count > 0 Then
                    Queue.Add(loDocuments.__Items(0))
                Else
                    ' A task whose document no longer exists is deleted, so it is not retried on
                    ' every tick.
                    loTasks.__DeleteById(loTasks.__Items(lnCountTasks).__Pk_id)
                End If
            End If
        Next
    End Sub

    Public Sub Init()
        Logger = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_LOGS, CLASSES_LOGS.CLASS_LOGGER, Nothing)
        ' A default theme is applied first and then replaced by the configured one below.
        KryptonManager.GlobalPaletteMode = PaletteModeManager.Office2010Black
        Configurator = New Configurator(False)
        If Configurator.Palette = PaletteModeManager.Custom And Not String.IsNullOrEmpty(Configurator.PaletteCustomName) Then
            Dim loPalette = New KryptonPalette()
            ' The custom palette is looked up by enum member name, and Enum.Parse throws if the
            ' stored name is not a member.
            loPalette.Import(ThemePalettesLibrary.GetThemePalette(CType([Enum].Parse(GetType(ThemePalettes.ThemePalettes), Configurator.PaletteCustomName), ThemePalettes.ThemePalettes)))
            KryptonManager.GlobalPalette = loPalette
        Else
            KryptonManager.GlobalPaletteMode = Configurator.Palette
        End If

        ' A stopped app and the screenshot mode skip all of the database-dependent setup.
        If Not StopApp = True AndAlso Not App.GetAppType = AppType.Screenshot Then
            If String.IsNullOrEmpty(Configurator.ConnectionString) Then
                MsgBox.Show("No database connection is configured.", MessageboxStyle.Error, MessageboxButtonsStyle.Ok, "Error", 0)
                ' Setting StopApp tells callers to stop, and the service objects below are left
                ' unset.
                StopApp = True
                Return
            End If

            If App.GetAppType = AppType.Client Then
                Logger.__Write("User logged in: " & User & ".", MessageType.Info)
            End If

            If App.GetAppType = AppType.Service Then
                MailClient = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_MAIL, CLASSES_MAIL.CLASS_MAILER, Nothing)
                Queue = New List(Of __document)
                Tasks = New List(Of __taskforgrid)
                Logger.__Write("Service started.", MessageType.Info)

                TasksTimer = New Timer
                TasksTimer.Interval = 30000
                TasksTimer.Enabled = True

            End If
        End If
    End Sub
End Module
