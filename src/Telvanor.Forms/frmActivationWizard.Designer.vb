<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationWizard
    Inherits Telvanor.Forms.TelvanorForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivationWizard))
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New Krypton.Toolkit.KryptonLabel()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New Telvanor.Controls.TelvanorTextboxPassword()
        Me.txtEmail = New Krypton.Toolkit.KryptonTextBox()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.txtKey = New Krypton.Toolkit.KryptonTextBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnActivateLicense = New Krypton.Toolkit.KryptonButton()
        Me.btnGetFreeLicense = New Krypton.Toolkit.KryptonButton()
        Me.btnBuyLicense = New Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClose = New Krypton.Toolkit.KryptonButton()
        Me.Panel2 = New Krypton.Toolkit.KryptonPanel()
        Me.Label7 = New Krypton.Toolkit.KryptonLabel()
        Me.Label6 = New Krypton.Toolkit.KryptonWrapLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TelvanorLinkLabel2 = New Telvanor.Controls.TelvanorLinkLabel()
        Me.TelvanorLinkLabel1 = New Telvanor.Controls.TelvanorLinkLabel()
        Me.lnkPrivacyPolicy = New Telvanor.Controls.TelvanorLinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.KryptonPanel1 = New Krypton.Toolkit.KryptonPanel()
        Me.pnlWelcome = New Krypton.Toolkit.KryptonPanel()
        Me.lblTitle = New Krypton.Toolkit.KryptonLabel()
        Me.lblDetails = New Krypton.Toolkit.KryptonWrapLabel()
        Me.radWithoutRegistration = New Krypton.Toolkit.KryptonRadioButton()
        Me.radActivateLicense = New Krypton.Toolkit.KryptonRadioButton()
        Me.pnlRegistration = New Krypton.Toolkit.KryptonPanel()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.pnlWelcome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWelcome.SuspendLayout()
        CType(Me.pnlRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRegistration.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPassword, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtEmail, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtKey, 1, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(499, 87)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Values.Text = "E-Mail"
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 22)
        Me.Label5.TabIndex = 3
        Me.Label5.Values.Text = "Passwort"
        '
        'txtPassword
        '
        Me.txtPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPassword.Editable = True
        Me.txtPassword.Location = New System.Drawing.Point(71, 32)
        Me.txtPassword.MaximumSize = New System.Drawing.Size(0, 22)
        Me.txtPassword.MinimumSize = New System.Drawing.Size(100, 22)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(425, 22)
        Me.txtPassword.TabIndex = 2
        '
        'txtEmail
        '
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.Location = New System.Drawing.Point(71, 3)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(425, 23)
        Me.txtEmail.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 24)
        Me.Label2.TabIndex = 9
        Me.Label2.Values.Text = "Schlüssel"
        '
        'txtKey
        '
        Me.txtKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKey.Location = New System.Drawing.Point(71, 60)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(425, 23)
        Me.txtKey.TabIndex = 10
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.Controls.Add(Me.btnActivateLicense, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnGetFreeLicense, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnBuyLicense, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(5, 97)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(499, 30)
        Me.TableLayoutPanel5.TabIndex = 8
        '
        'btnActivateLicense
        '
        Me.btnActivateLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnActivateLicense.Enabled = False
        Me.btnActivateLicense.Location = New System.Drawing.Point(335, 3)
        Me.btnActivateLicense.Name = "btnActivateLicense"
        Me.btnActivateLicense.Size = New System.Drawing.Size(161, 24)
        Me.btnActivateLicense.TabIndex = 0
        Me.btnActivateLicense.Values.Text = "Lizenz aktivieren"
        '
        'btnGetFreeLicense
        '
        Me.btnGetFreeLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGetFreeLicense.Location = New System.Drawing.Point(3, 3)
        Me.btnGetFreeLicense.Name = "btnGetFreeLicense"
        Me.btnGetFreeLicense.Size = New System.Drawing.Size(160, 24)
        Me.btnGetFreeLicense.TabIndex = 1
        Me.btnGetFreeLicense.Values.Text = "Kostenlos testen"
        '
        'btnBuyLicense
        '
        Me.btnBuyLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBuyLicense.Location = New System.Drawing.Point(169, 3)
        Me.btnBuyLicense.Name = "btnBuyLicense"
        Me.btnBuyLicense.Size = New System.Drawing.Size(160, 24)
        Me.btnBuyLicense.TabIndex = 2
        Me.btnBuyLicense.Values.Text = "Kaufen"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.btnClose, 3, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 298)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(634, 30)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(556, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Values.Text = "&Registrieren"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(5, 131)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(499, 120)
        Me.Panel2.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(57, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.TabIndex = 12
        Me.Label7.Values.Text = "FAQ"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = False
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label6.LabelStyle = Krypton.Toolkit.LabelStyle.AlternateControl
        Me.Label6.Location = New System.Drawing.Point(57, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(437, 100)
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(ImageResources.al(), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        'TelvanorLinkLabel2
        '
        Me.TelvanorLinkLabel2.Location = New System.Drawing.Point(206, 0)
        Me.TelvanorLinkLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TelvanorLinkLabel2.Name = "TelvanorLinkLabel2"
        Me.TelvanorLinkLabel2.Size = New System.Drawing.Size(144, 20)
        Me.TelvanorLinkLabel2.TabIndex = 15
        Me.TelvanorLinkLabel2.Url = Global.Telvanor.Forms.My.Resources.Resources.KryptonLicensingFaq
        Me.TelvanorLinkLabel2.Values.Text = "FAQ"
        '
        'TelvanorLinkLabel1
        '
        Me.TelvanorLinkLabel1.Location = New System.Drawing.Point(84, 0)
        Me.TelvanorLinkLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TelvanorLinkLabel1.Name = "TelvanorLinkLabel1"
        Me.TelvanorLinkLabel1.Size = New System.Drawing.Size(122, 20)
        Me.TelvanorLinkLabel1.TabIndex = 14
        Me.TelvanorLinkLabel1.Url = Global.Telvanor.Forms.My.Resources.Resources.KryptonLinkToLicenseCheck
        Me.TelvanorLinkLabel1.Values.Text = "Online prüfen"
        '
        'lnkPrivacyPolicy
        '
        Me.lnkPrivacyPolicy.Location = New System.Drawing.Point(0, 0)
        Me.lnkPrivacyPolicy.Margin = New System.Windows.Forms.Padding(0)
        Me.lnkPrivacyPolicy.Name = "lnkPrivacyPolicy"
        Me.lnkPrivacyPolicy.Size = New System.Drawing.Size(84, 20)
        Me.lnkPrivacyPolicy.TabIndex = 13
        Me.lnkPrivacyPolicy.Url = Global.Telvanor.Forms.My.Resources.Resources.KryptonLinkToWebsite
        Me.lnkPrivacyPolicy.Values.Text = "Website"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(124, 298)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Controls.Add(Me.lnkPrivacyPolicy)
        Me.FlowLayoutPanel1.Controls.Add(Me.TelvanorLinkLabel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.TelvanorLinkLabel2)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 252)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(499, 47)
        Me.FlowLayoutPanel1.TabIndex = 15
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.pnlRegistration)
        Me.KryptonPanel1.Controls.Add(Me.pnlWelcome)
        Me.KryptonPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(634, 328)
        Me.KryptonPanel1.TabIndex = 16
        '
        'pnlWelcome
        '
        Me.pnlWelcome.Controls.Add(Me.lblTitle)
        Me.pnlWelcome.Controls.Add(Me.lblDetails)
        Me.pnlWelcome.Controls.Add(Me.radWithoutRegistration)
        Me.pnlWelcome.Controls.Add(Me.radActivateLicense)
        Me.pnlWelcome.Location = New System.Drawing.Point(124, 1)
        Me.pnlWelcome.Name = "pnlWelcome"
        Me.pnlWelcome.Size = New System.Drawing.Size(507, 296)
        Me.pnlWelcome.TabIndex = 17
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(6, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(59, 16)
        Me.lblTitle.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.Values.Text = "Registrierung"
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = False
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.lblDetails.LabelStyle = Krypton.Toolkit.LabelStyle.AlternateControl
        Me.lblDetails.Location = New System.Drawing.Point(6, 22)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(441, 36)
        Me.lblDetails.Text = "Starten Sie Ihre kostenlose Testversion, indem Sie sich registrieren. Geben Sie d" &
    "azu einen Namen, eine gültige E-Mail-Adresse und ein Passwort ein."
        '
        'radWithoutRegistration
        '
        Me.radWithoutRegistration.Checked = True
        Me.radWithoutRegistration.Location = New System.Drawing.Point(27, 91)
        Me.radWithoutRegistration.Name = "radWithoutRegistration"
        Me.radWithoutRegistration.Size = New System.Drawing.Size(306, 20)
        Me.radWithoutRegistration.TabIndex = 1
        Me.radWithoutRegistration.Values.Text = "&Ich möchte die Software ohne Registrierung testen"
        '
        'radActivateLicense
        '
        Me.radActivateLicense.Location = New System.Drawing.Point(27, 65)
        Me.radActivateLicense.Name = "radActivateLicense"
        Me.radActivateLicense.Size = New System.Drawing.Size(106, 20)
        Me.radActivateLicense.TabIndex = 0
        Me.radActivateLicense.Values.Text = "&Lizenz aktivieren"
        '
        'pnlRegistration
        '
        Me.pnlRegistration.Controls.Add(Me.TableLayoutPanel4)
        Me.pnlRegistration.Controls.Add(Me.FlowLayoutPanel1)
        Me.pnlRegistration.Controls.Add(Me.TableLayoutPanel5)
        Me.pnlRegistration.Controls.Add(Me.Panel2)
        Me.pnlRegistration.Location = New System.Drawing.Point(124, 1)
        Me.pnlRegistration.Name = "pnlRegistration"
        Me.pnlRegistration.Size = New System.Drawing.Size(507, 296)
        Me.pnlRegistration.TabIndex = 16
        Me.pnlRegistration.Visible = False
        '
        'frmActivationWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivationWizard"
        Me.Text = "Willkommen! Das Datenbank Analyse Tool"
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.pnlWelcome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWelcome.ResumeLayout(False)
        Me.pnlWelcome.PerformLayout()
        CType(Me.pnlRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRegistration.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents btnClose As Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Label4 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As Telvanor.Controls.TelvanorTextboxPassword
    Friend WithEvents txtEmail As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents btnActivateLicense As Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel2 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label7 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label6 As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtKey As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnGetFreeLicense As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnBuyLicense As Krypton.Toolkit.KryptonButton
    Friend WithEvents lnkPrivacyPolicy As Telvanor.Controls.TelvanorLinkLabel
    Friend WithEvents TelvanorLinkLabel2 As Telvanor.Controls.TelvanorLinkLabel
    Friend WithEvents TelvanorLinkLabel1 As Telvanor.Controls.TelvanorLinkLabel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents KryptonPanel1 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents pnlRegistration As Krypton.Toolkit.KryptonPanel
    Friend WithEvents pnlWelcome As Krypton.Toolkit.KryptonPanel
    Friend WithEvents radWithoutRegistration As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents radActivateLicense As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblTitle As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDetails As Krypton.Toolkit.KryptonWrapLabel
End Class
