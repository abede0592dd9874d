' Lets the user edit a copy of a Configurator and write it back only when Save is called. Init
' copies selected fields from the caller's configurator into a fresh temporary one and hands that
' copy to the child editors, whose Changed events mark the control dirty. IsValid checks the child
' editors, and Save copies the same fields back onto the caller's object. ClientMode must be set
' before Init, because it decides whether the digital signature editor is shown, initialised and
' saved.
Imports Telvanor.Kernel

Public Class SettingsEditor

#Region "Class global variables"

    ' We need the local configurator to store, until saving, the old values
    ' in case the changing configurator is canceled
    Private vp_ClientMode As Boolean = False

    ''' <summary>
    ''' This instance is replaced in Init. vp_RefConfig stays Nothing until Init runs, so Init must
    ''' come before Save.
    ''' </summary>
    Private vp_TempConfig As New Configurator(False)
    Private vp_RefConfig As Configurator

#End Region

    Public Property ClientMode As Boolean
        Get
            Return vp_ClientMode
        End Get
        Set(value As Boolean)
            vp_ClientMode = value
            ' Only a True value changes visibility. Setting False later leaves the editors hidden.
            If vp_ClientMode Then
                Me.MySqlEditor1.Visible = False

                Me.WorkflowSettingsEditor1.ClientMode = vp_ClientMode
                Me.WorkflowSettingsEditor1.Visible = False

                DigitalSignatureEditor1.Visible = True

            End If
        End Set
    End Property

    Private Sub MySqlEditor1_Changed() Handles MySqlEditor1.Changed
        Me.IsDirty = True
    End Sub

    Private Sub PreferencesEditor1_Changed() Handles PreferencesEditor1.Changed

        Me.IsDirty = True

    End Sub

    Private Sub WorkflowSettingsEditor1_Changed() Handles WorkflowSettingsEditor1.Changed

        Me.IsDirty = True

    End Sub


    Public Overrides Sub BeginUpdate()

        ' Each SuspendLayout here must be matched by the ResumeLayout calls in EndUpdate, or these
        ' controls stop laying out.
        MySqlEditor1.SuspendLayout()
        PreferencesEditor1.SuspendLayout()
        WorkflowSettingsEditor1.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()

    End Sub

    Public Overrides Sub EndUpdate()

        MySqlEditor1.ResumeLayout()
        PreferencesEditor1.ResumeLayout()
        WorkflowSettingsEditor1.ResumeLayout()
        TableLayoutPanel1.ResumeLayout()

    End Sub


    Public Sub Init(ByVal ToConfigurator As Telvanor.Kernel.Configurator)

        Me.vp_RefConfig = ToConfigurator

        Me.vp_TempConfig = New Configurator(True)

        ' The fields copied here must match the list written back in Save. A field missing from
        ' either list is not carried through an edit.
        Me.vp_TempConfig.ConnectionString = ToConfigurator.ConnectionString

        Me.vp_TempConfig.EmailAddress = ToConfigurator.EmailAddress
        Me.vp_TempConfig.EmailPassword = ToConfigurator.EmailPassword
        Me.vp_TempConfig.ImapPort = ToConfigurator.ImapPort
        Me.vp_TempConfig.ImapServer = ToConfigurator.ImapServer
        Me.vp_TempConfig.InputDirectory = ToConfigurator.InputDirectory
        Me.vp_TempConfig.OutputDirectory = ToConfigurator.OutputDirectory

        Me.vp_TempConfig.Language = ToConfigurator.Language

        Me.vp_TempConfig.Palette = ToConfigurator.Palette
        Me.vp_TempConfig.PaletteCustomName = ToConfigurator.PaletteCustomName
        Me.vp_TempConfig.SmtpPort = ToConfigurator.SmtpPort
        Me.vp_TempConfig.SmtpServer = ToConfigurator.SmtpServer

        ' All three editors share the same temporary object, so their edits land there and reach
        ' vp_RefConfig only through Save.
        Me.PreferencesEditor1.Init(Me.vp_TempConfig)
        Me.MySqlEditor1.Init(Me.vp_TempConfig)
        Me.WorkflowSettingsEditor1.Init(Me.vp_TempConfig)

        If vp_ClientMode Then
            Me.DigitalSignatureEditor1.Init()
        End If

    End Sub

    Public Function IsValid() As Boolean

        ' Stops at the first invalid editor, checking MySql, then Preferences, then Workflow.
        If Not Me.MySqlEditor1.IsValid Then
            Return False
        ElseIf Not Me.PreferencesEditor1.IsValid Then
            Return False
        ElseIf Not Me.WorkflowSettingsEditor1.IsValid Then
            Return False
        Else
            Return True
        End If

    End Function


    Public Sub Save()

        ' Writes onto the object passed to Init, so the caller sees the changes through its own
        ' reference.
        Me.vp_RefConfig.ConnectionString = Me.vp_TempConfig.ConnectionString

        Me.vp_RefConfig.EmailAddress = Me.vp_TempConfig.EmailAddress
        Me.vp_RefConfig.EmailPassword = Me.vp_TempConfig.EmailPassword
        Me.vp_RefConfig.ImapPort = Me.vp_TempConfig.ImapPort
        Me.vp_RefConfig.ImapServer = Me.vp_TempConfig.ImapServer
        Me.vp_RefConfig.InputDirectory = Me.vp_TempConfig.InputDirectory
        Me.vp_RefConfig.OutputDirectory = Me.vp_TempConfig.OutputDirectory

        Me.vp_RefConfig.Language = Me.vp_TempConfig.Language

        Me.vp_RefConfig.Palette = Me.vp_TempConfig.Palette
        Me.vp_RefConfig.PaletteCustomName = Me.vp_TempConfig.PaletteCustomName


        Me.vp_RefConfig.SmtpPort = Me.vp_TempConfig.SmtpPort
        Me.vp_RefConfig.SmtpServer = Me.vp_TempConfig.SmtpServer

        ' The signature editor saves itself rather than going through vp_RefConfig.
        If vp_ClientMode Then
            Me.DigitalSignatureEditor1.Save()
        End If

    End Sub

End Class
