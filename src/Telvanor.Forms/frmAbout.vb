' Fills an about dialog when it loads with a product name and icon chosen by the running
' application type, the version, and a translated license caption, and lets the user open the
' activation wizard except in Alpha builds.
Imports Telvanor.Controls
Imports Telvanor.Kernel
Imports Telvanor.Languages
Imports Telvanor.Security

Public Class frmAbout

    Private Sub btnNewKey_Click(sender As System.Object, e As System.EventArgs) Handles btnNewKey.Click
        ' The wizard is shown modally and disposed by Using once it closes.
        Using form As New frmActivationWizard
            form.ShowDialog()
        End Using
    End Sub

    Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Alpha builds get no button for entering a new key.
        If App.GetAppType() = AppType.Alpha Then
            btnNewKey.Visible = False
        End If

        ' An application type outside these four cases leaves the designer's label text and icon
        ' in place.
        Select Case App.GetAppType
            Case AppType.Alpha
                lblProduct.Text = My.Resources.Alpha
                picIcon.Image = ImageResources.sir
            Case AppType.Beta
                lblProduct.Text = My.Resources.Beta
                picIcon.Image = ImageResources.worm
            Case AppType.BETA4
                lblProduct.Text = My.Resources.Beta4
                picIcon.Image = ImageResources.Arg2
            Case AppType.Release
                lblProduct.Text = My.Resources.Release
                picIcon.Image = ImageResources.secretary_lady
        End Select

        ' Runs after the Select so that whichever caption was chosen, including untouched designer
        ' text, is translated.
        lblProduct.Text = (New Translator).GetCaption(lblProduct.Text, GlobalInstances.Language)
        lblVersion.Text = App.GetVersion()

        ' A license type not listed here leaves lblLicense with its designer text.
        Select Case GlobalInstances.LicenseType
            Case LicenseType.Free
                lblLicense.Text = (New Translator).GetCaption(My.Resources.FreeVersion, GlobalInstances.Language)
            Case LicenseType.Full
                lblLicense.Text = (New Translator).GetCaption(My.Resources.FullVer, GlobalInstances.Language)
            Case LicenseType.Evaluation
                lblLicense.Text = (New Translator).GetCaption(My.Resources.Evaluation, GlobalInstances.Language)
            Case LicenseType.Subscription
                lblLicense.Text = (New Translator).GetCaption(My.Resources.FreeVersion, GlobalInstances.Language)
        End Select


    End Sub
End Class
