' Edits the IP and port of a Configurator through two text boxes. Init must run first: it stores
' the configurator and fills the boxes with event capture off, so loading neither marks the
' control dirty nor raises Changed. After that, each edit writes both boxes back to the
' configurator, sets IsDirty and raises Changed. IsValid reads the box text, not the configurator.
Imports System.Text.RegularExpressions
Imports Telvanor.Kernel
Imports Telvanor.Types
Imports Telvanor.ThemePalettes
Imports Telvanor.Languages


Public Class WebSettingsEditor
    Inherits TelvanorControl

    ''' <summary>
    ''' Cleared while Init loads values, so the TextChanged handler ignores programmatic edits.
    ''' </summary>
    Dim _captureEvents As Boolean = True
    Dim _configurator As Configurator

    Public Delegate Sub ChangedEventHandler()
    Public Event Changed As ChangedEventHandler

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both boxes are copied on every change, so editing one also rewrites the other. _configurator
    ''' must already be set by Init before any user edit.
    ''' </summary>
    Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txtPort.TextChanged, txtIP.TextChanged
        If Me._captureEvents = True Then
            _configurator.IP = txtIP.Text
            _configurator.Port = txtPort.Text

            Me.IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Function IsValidIP(ipAddress As String) As Boolean
        Dim ipFormat As String = Labels.IPAddressInvalidFormatMsg
        ' The label's text serves as the pattern. A new Regex is built on each call, and unless
        ' the pattern is anchored, IsMatch accepts any partial match.
        Dim ipRegex = New Regex(ipFormat)
        Return ipRegex.IsMatch(ipAddress)
    End Function

    ''' <summary>
    ''' EndUpdate resumes each panel suspended here, so the two calls should be paired.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
    End Sub

    Public Overrides Sub EndUpdate()
        Me.TableLayoutPanel6.ResumeLayout()
        Me.TableLayoutPanel7.ResumeLayout()
        Me.TableLayoutPanel1.ResumeLayout()
    End Sub

    Public Function GetIP() As String
        Return txtIP.Text
    End Function

    Public Function GetPort() As String
        Return txtPort.Text
    End Function

    Public Sub Init(toConfigurator As Configurator)
        Me._captureEvents = False

        _configurator = toConfigurator
        txtIP.Text = toConfigurator.IP
        txtPort.Text = toConfigurator.Port

        Me.IsDirty = False
        Me._captureEvents = True
    End Sub

    ''' <summary>
    ''' With tlIsSilent True no message box appears. Only the empty checks show a message; a bad
    ''' address or non-numeric port returns False without one.
    ''' </summary>
    Public Function IsValid(Optional tlIsSilent As Boolean = False) As Boolean
        Dim response As Boolean

        If String.IsNullOrEmpty(txtIP.Text) Then
            If tlIsSilent = False Then
                MsgBox.Show(Labels.IPEmptyMsg, MessageboxStyle.Information, MessageboxButtonsStyle.OK, Labels.ErrorTitle, 0)
            End If
            response = False

        ElseIf String.IsNullOrEmpty(txtPort.Text) Then
            If tlIsSilent = False Then
                MsgBox.Show(Labels.PortEmpty, MessageboxStyle.Information, MessageboxButtonsStyle.OK, Labels.ErrorTitle, 0)
            End If
            response = False
        Else
            If Not IsValidIP(txtIP.Text) Then
                response = False
            Else
                ' Only the text's numeric form is tested, not its range, so 8080 passes and 80a
                ' fails.
                If Not IsNumeric(txtPort.Text) Then
                    response = False
                Else
                    response = True
                End If
            End If
        End If

        Return response
    End Function


End Class
