' This wizard collects an email, a password and an optional license key, then requests either a
' full activation or a free trial through Licensor. Both request handlers first run
' AllFieldsFilled. They then pick a product-specific string from App.GetAppType and pass it as the
' last argument to each Licensor call. The activate button stays enabled only while the key box
' holds non-blank text. A successful activation closes the dialog with OK. A successful trial
' request leaves the form open. The buy button opens a page chosen by app type.
Imports System.Net.Mail
Imports Telvanor.Controls
Imports Telvanor.Kernel
Imports Telvanor.Security
Imports Telvanor.Types

Public Class frmActivationWizard
    Implements Global.Telvanor.Reflection.Reflection.Telvanor.Forms.__activationwizardform

#Region "Methods"

    ''' <summary>
    ''' Runs three checks in order: empty email, empty password, then email format. It stops at the
    ''' first failure and shows one message, so the user sees one problem at a time. The key field
    ''' is not checked here.
    ''' </summary>
    Private Function AllFieldsFilled() As Boolean
        If String.IsNullOrEmpty(txtEmail.Text) Then
            MsgBox.Show("Es muss eine Email angegeben werden.", MessageboxStyle.Information, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
            Return False
        End If

        If String.IsNullOrEmpty(txtPassword.Text) Then
            MsgBox.Show("Es muss ein Passwort angegeben werden.", MessageboxStyle.Information, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
            Return False
        End If

        If IsValidEmail(txtEmail.Text) = False Then
            MsgBox.Show("Die Email ist ungültig.", MessageboxStyle.Information, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Relies on the MailAddress constructor throwing on input it cannot parse. Any exception maps
    ''' to False, and the parsed instance is discarded.
    ''' </summary>
    Private Function IsValidEmail(ByVal emailaddress As String) As Boolean
        Try
            Dim addr = New MailAddress(emailaddress)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Control Events"

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnActivateLicense.Click
        If AllFieldsFilled() Then
            Dim lan As String = GlobalInstances.Language.ToString()
            ' Stays empty for app types other than the three tested below, and is then passed
            ' empty to Licensor.
            Dim phase As String = String.Empty

            If App.GetAppType = AppType.DAT Then
                phase = (Strings.Translate.main_infoLicensing_note4_3)
            End If

            If App.GetAppType = AppType.DataExplorer Then
                phase = (Strings.Translate.main_infoLicensing_note4_1)
            End If

            If App.GetAppType = AppType.SnapScan Then
                phase = (Strings.Translate.main_infoLicensing_note4_2)
            End If

            ' Only LicenseStatus.Valid counts as success. Any other status shows the generic error
            ' and keeps the fields filled so the user can retry.
            If Licensor.ActivateLicense(txtEmail.Text, txtPassword.Text, txtKey.Text, lan,
                                           phase) = LicenseStatus.Valid Then
                ' Email and key are stored under the same phase string used for the activation
                ' request.
                Licensor.SetEmail(txtEmail.Text, phase)
                Licensor.SetLicenseKey(txtKey.Text, phase)
                MsgBox.Show("Ihr Account wurde erfolgreich angelegt.", MessageboxStyle.Success, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
                btnActivateLicense.Enabled = False

                ' Setting DialogResult before Close lets a caller of ShowDialog receive OK.
                DialogResult = DialogResult.OK
                Me.Close()
            Else
                MsgBox.Show("Leider ist ein Fehler aufgetreten, bitte erneut versuchen. Wenn es weiterhin nicht funktioniert, senden Sie uns bitte eine Email mit Informationen zu Ihrem Problem.", MessageboxStyle.Error, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
            End If
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuyLicense.Click
        Dim goto_url As String

        ' Case Else covers any other app type. For Viewer, the load handler hides this button
        ' anyway.
        Select Case App.GetAppType
            Case AppType.DAT, AppType.DataExplorer
                goto_url = (Strings.Translate.infopage_my)
            Case AppType.SnapScan
                goto_url = (Strings.Translate.infopage_all)
            Case Else
                goto_url = Global.Telvanor.Forms.My.Resources.Resources.KryptonLicensingPage
        End Select

        Process.Start(goto_url)
    End Sub

    Private Sub btnGetFreeLicense_Click(sender As Object, e As EventArgs) Handles btnGetFreeLicense.Click
        If AllFieldsFilled() Then
            Dim lan As String = GlobalInstances.Language.ToString()
            Dim phase As String = String.Empty

            If App.GetAppType = AppType.DAT Then
                phase = (Strings.Translate.main_infoLicensing_note4_3)
            End If

            If App.GetAppType = AppType.DataExplorer Then
                phase = (Strings.Translate.main_infoLicensing_note4_1)
            End If

            If App.GetAppType = AppType.SnapScan Then
                phase = (Strings.Translate.main_infoLicensing_note4_2)
            End If

            ' Only LicenseStatus.Trial counts as success here. No key is sent or stored on this
            ' path.
            If Licensor.GetFreeLicense(txtEmail.Text, txtPassword.Text, lan,
                                           phase) = LicenseStatus.Trial Then
                Licensor.SetEmail(txtEmail.Text, phase)

                MsgBox.Show("Ihr Account wurde erfolgreich angelegt. Sie können nun unsere Programme mit den getesteten Funktionen verwenden. Um alle Programme verwenden und lizenzrelevante Konvertierungen tätigen zu können, besorgen Sie sich bitte eine Vollversion und aktivieren Sie das Produkt damit.", MessageboxStyle.Success, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
                ' The form stays open, so the user can still enter a key and activate a full
                ' license.
                btnGetFreeLicense.Enabled = False
            Else
                MsgBox.Show("Leider ist ein Fehler aufgetreten, bitte erneut versuchen. Wenn es weiterhin nicht funktioniert, senden Sie uns bitte eine Email mit Informationen zu Ihrem Problem.", MessageboxStyle.Error, MessageboxButtonsStyle.OK, "Activation Wizard", 0)
            End If
        End If
    End Sub

    Private Sub frmActivationWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The DesignMode check keeps App.GetAppType from running inside the designer.
        If (Not Me.DesignMode) AndAlso (App.GetAppType() = AppType.Viewer) Then
            btnBuyLicense.Visible = False
        End If
    End Sub

    Private Sub txtKey_TextChanged(sender As Object, e As EventArgs) Handles txtKey.TextChanged
        ' A whitespace-only key counts as empty. This is re-evaluated on every edit of the key
        ' box.
        btnActivateLicense.Enabled = Not String.IsNullOrWhiteSpace(txtKey.Text)
    End Sub

    Private Sub radWithoutRegistration_CheckedChanged(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closes with OK only while radWithoutRegistration is selected. Otherwise the click has no
        ' effect.
        If radWithoutRegistration.Checked = True Then
            DialogResult = DialogResult.OK

            Me.Close()
        End If
    End Sub

    Private Sub radActivateLicense_CheckedChanged(sender As Object, e As EventArgs) Handles radActivateLicense.CheckedChanged
        ' Swaps the welcome panel for the registration panel each time this radio's checked state
        ' changes, whether it becomes checked or unchecked.
        pnlRegistration.Visible = True
        pnlWelcome.Visible = False
    End Sub

#End Region

End Class
