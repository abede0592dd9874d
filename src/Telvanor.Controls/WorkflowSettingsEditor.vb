
Imports Telvanor.ObjectFactory
Imports Telvanor.Types

''' <summary>
'''  UserControl for editing workflow settings.
''' </summary>
Public Class WorkflowSettingsEditor
    Inherits TelvanorControl

    ''' <summary>
    '''  When true, the control will behave in Client mode. In this mode, the input and output
    '''  directories are not required.
    ''' </summary>
    Public ClientMode As Boolean = False

    Private mbCaptureEvents As Boolean = True
    Private mConfigurator As Kernel.Configurator

    ''' <summary>
    '''  Raised whenever a text box value is changed by the user
    ''' </summary>
    Public Event Changed()

    ''' <summary>
    ''' Any single edit copies all eight fields to the configurator, so Init must have run first;
    ''' before that mConfigurator is Nothing while mbCaptureEvents already starts True.
    ''' </summary>
    Private Sub OnControlValueChanged(sender As Object, e As EventArgs) Handles txtInputDirectory.Changed, txtOutputDirectory.Changed, txtEmailAddress.TextChanged, txtEmailPassword.Changed, txtImapPort.TextChanged, txtImapServer.TextChanged, txtSmtpPort.TextChanged, txtSmtpServer.TextChanged
        If mbCaptureEvents Then
            mConfigurator.InputDirectory = txtInputDirectory.Text
            mConfigurator.OutputDirectory = txtOutputDirectory.Text
            mConfigurator.EmailAddress = txtEmailAddress.Text
            mConfigurator.EmailPassword = txtEmailPassword.Text
            mConfigurator.SmtpServer = txtSmtpServer.Text
            mConfigurator.SmtpPort = txtSmtpPort.Text
            mConfigurator.ImapServer = txtImapServer.Text
            mConfigurator.ImapPort = txtImapPort.Text

            IsDirty = True

            RaiseEvent Changed()
        End If
    End Sub

    Public Overrides Sub BeginUpdate()
        TableLayoutPanel6.SuspendLayout()
        TableLayoutPanel7.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
    End Sub

    ''' <summary>
    ''' The outer panel resumes last, after both inner panels.
    ''' </summary>
    Public Overrides Sub EndUpdate()
        TableLayoutPanel6.ResumeLayout()
        TableLayoutPanel7.ResumeLayout()
        TableLayoutPanel1.ResumeLayout()
    End Sub

    Public Sub Init(ByVal toConfigurator As Kernel.Configurator)
        ' Cleared while loading so the Text assignments below do not write back to the
        ' configurator, set IsDirty or raise Changed.
        mbCaptureEvents = False
        mConfigurator = toConfigurator

        txtInputDirectory.Text = toConfigurator.InputDirectory
        txtOutputDirectory.Text = toConfigurator.OutputDirectory
        txtEmailAddress.Text = toConfigurator.EmailAddress
        txtEmailPassword.Text = toConfigurator.EmailPassword
        txtSmtpServer.Text = toConfigurator.SmtpServer
        txtSmtpPort.Text = toConfigurator.SmtpPort
        txtImapServer.Text = toConfigurator.ImapServer
        txtImapPort.Text = toConfigurator.ImapPort

        ' Loading is not a user edit, so the control starts clean; mbCaptureEvents is restored
        ' last so later edits write through.
        IsDirty = False
        mbCaptureEvents = True
    End Sub

    ''' <summary>
    '''  Checks if data held by this control is valid.
    ''' </summary>
    ''' <returns>True if control is in a valid state</returns>
    Public Function IsValid() As Boolean
        ' In client mode both directories may be left empty.
        If String.IsNullOrEmpty(txtInputDirectory.Text) And Not ClientMode Then
            Kernel.MsgBox.Show("", MessageboxStyle.Warning, MessageboxButtonsStyle.OK, "")
            Return False
        End If
        If String.IsNullOrEmpty(txtOutputDirectory.Text) And Not ClientMode Then
            Kernel.MsgBox.Show("", MessageboxStyle.Warning, MessageboxButtonsStyle.OK, "")
            Return False
        End If
        Return True
    End Function

End Class
