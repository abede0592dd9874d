' A settings control that edits a working copy of a Configurator through four child editors and
' writes the copy back only when Save is called. Init copies each setting from the caller's
' configurator into a new worker and gives that one worker to every child editor. IsValid asks the
' children in turn, and Save copies the worker's values back. Init must run before Save, since
' Save writes into the configurator that Init stored.
Imports Telvanor.Kernel

Public Class SettingsEditorWeb
    Inherits TelvanorControl

    Public Sub New()
        InitializeComponent()

    End Sub

#Region " Infrastructure "
    ''' <summary>
    ''' Init replaces this placeholder, so the child editors only ever see the instance built there.
    ''' </summary>
    Dim configWorker As New Configurator(False)
    ''' <summary>
    ''' Stays Nothing until Init runs, and Save writes into it.
    ''' </summary>
    Dim configurator As Configurator

    ''' <summary>
    ''' Calls must be paired with EndUpdate, which resumes the same five controls.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        Me.MySqlEditor1.SuspendLayout()
        Me.PreferencesEditor1.SuspendLayout()
        Me.WebSettingsEditor1.SuspendLayout()
        Me.ThirdPartySoftwareEditor1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
    End Sub

    Public Overrides Sub EndUpdate()
        Me.MySqlEditor1.ResumeLayout()
        Me.PreferencesEditor1.ResumeLayout()
        Me.WebSettingsEditor1.ResumeLayout()
        Me.ThirdPartySoftwareEditor1.ResumeLayout()
        Me.TableLayoutPanel1.ResumeLayout()
    End Sub

    Public Sub Init(ByVal toConfigurator As Configurator)
        configurator = toConfigurator
        ' Edits land on this copy, so the caller's configurator stays unchanged unless Save runs;
        ' dropping the control without saving discards them.
        configWorker = New Configurator(True)

        ' map values
        configWorker.ConnectionString = toConfigurator.ConnectionString
        configWorker.EmailAddress = toConfigurator.EmailAddress
        configWorker.EmailPassword = toConfigurator.EmailPassword
        configWorker.ImapPort = toConfigurator.ImapPort
        configWorker.ImapServer = toConfigurator.ImapServer
        configWorker.InputDirectory = toConfigurator.InputDirectory
        configWorker.OutputDirectory = toConfigurator.OutputDirectory
        configWorker.Language = toConfigurator.Language
        configWorker.Palette = toConfigurator.Palette
        configWorker.PaletteCustomName = toConfigurator.PaletteCustomName
        configWorker.SmtpPort = toConfigurator.SmtpPort
        configWorker.SmtpServer = toConfigurator.SmtpServer
        configWorker.IP = toConfigurator.IP
        configWorker.Port = toConfigurator.Port
        configWorker.LibreOffice = toConfigurator.LibreOffice
        configWorker.ImageMagick = toConfigurator.ImageMagick

        ' All four editors share the same worker object, so a value set in one editor is seen by
        ' the others.
        Me.PreferencesEditor1.Init(configWorker)
        Me.MySqlEditor1.Init(configWorker)
        Me.WebSettingsEditor1.Init(configWorker)
        Me.ThirdPartySoftwareEditor1.Init(configWorker)
    End Sub

    ''' <summary>
    ''' Stops at the first failing editor, checking in the order MySql, Preferences, Web, then
    ''' third-party.
    ''' </summary>
    Public Function IsValid() As Boolean
        If Not Me.MySqlEditor1.IsValid() Then
            Return False
        End If
        If Not Me.PreferencesEditor1.IsValid() Then
            Return False
        End If
        If Not Me.WebSettingsEditor1.IsValid(False) Then
            Return False
        End If
        If Not Me.ThirdPartySoftwareEditor1.IsValid(False) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Does not call IsValid itself, so callers must check it first.
    ''' </summary>
    Public Sub Save()
        ' pass back values
        configurator.ConnectionString = configWorker.ConnectionString
        configurator.EmailAddress = configWorker.EmailAddress
        configurator.EmailPassword = configWorker.EmailPassword
        configurator.ImapPort = configWorker.ImapPort
        configurator.ImapServer = configWorker.ImapServer
        configurator.InputDirectory = configWorker.InputDirectory
        configurator.OutputDirectory = configWorker.OutputDirectory
        configurator.Language = configWorker.Language
        configurator.Palette = configWorker.Palette
        configurator.PaletteCustomName = configWorker.PaletteCustomName
        configurator.SmtpPort = configWorker.SmtpPort
        configurator.SmtpServer = configWorker.SmtpServer
        configurator.IP = configWorker.IP
        configurator.Port = configWorker.Port
        configurator.LibreOffice = configWorker.LibreOffice
        configurator.ImageMagick = configWorker.ImageMagick

    End Sub

#End Region

    ''' <summary>
    ''' Only sets the flag; nothing in this class clears it.
    ''' </summary>
    Private Sub _DirtyHandler() Handles MySqlEditor1.Changed, PreferencesEditor1.Changed, ThirdPartySoftwareEditor1.Changed, WebSettingsEditor1.Changed
        Me.IsDirty = True
    End Sub

End Class
