<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySQLServerWizard
    Inherits TelvanorForm

    Private Sub InitializeComponent()
        Me.MainPanel = New Krypton.Toolkit.KryptonPanel()
        Me.ServerLabel = New Krypton.Toolkit.KryptonLabel()
        Me.LoginLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordLabel = New Krypton.Toolkit.KryptonLabel()
        Me.ServerBox = New Krypton.Toolkit.KryptonTextBox()
        Me.LoginBox = New Krypton.Toolkit.KryptonTextBox()
        Me.PasswordBox = New Telvanor.Controls.TelvanorTextboxPassword()
        Me.CheckButton = New Krypton.Toolkit.KryptonButton()
        Me.StatusLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.SettingsPanel = New Krypton.Toolkit.KryptonPanel()
        Me.WorkflowEditor = New Telvanor.Controls.WorkflowSettingsEditor()
        Me.SaveButton = New Krypton.Toolkit.KryptonButton()
        Me.CloseButton = New Krypton.Toolkit.KryptonButton()
        Me.SuspendLayout()
        Me.ServerLabel.Location = New System.Drawing.Point(8, 10)
        Me.ServerLabel.Values.Text = "Server:"
        Me.LoginLabel.Location = New System.Drawing.Point(8, 40)
        Me.LoginLabel.Values.Text = "Login:"
        Me.PasswordLabel.Location = New System.Drawing.Point(8, 70)
        Me.PasswordLabel.Values.Text = "Password:"
        Me.ServerBox.Location = New System.Drawing.Point(110, 8)
        Me.ServerBox.Size = New System.Drawing.Size(320, 23)
        Me.ServerBox.Name = "ServerBox"
        Me.LoginBox.Location = New System.Drawing.Point(110, 38)
        Me.LoginBox.Size = New System.Drawing.Size(320, 23)
        Me.LoginBox.Name = "LoginBox"
        Me.PasswordBox.Location = New System.Drawing.Point(110, 68)
        Me.PasswordBox.Size = New System.Drawing.Size(320, 22)
        Me.PasswordBox.Editable = True
        Me.PasswordBox.Name = "PasswordBox"
        Me.CheckButton.Location = New System.Drawing.Point(355, 98)
        Me.CheckButton.Size = New System.Drawing.Size(75, 23)
        Me.CheckButton.Name = "CheckButton"
        Me.CheckButton.Values.Text = "Next"
        Me.StatusLabel.AutoSize = False
        Me.StatusLabel.Location = New System.Drawing.Point(8, 130)
        Me.StatusLabel.Size = New System.Drawing.Size(422, 60)
        Me.StatusLabel.Name = "StatusLabel"
        Me.MainPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.ServerLabel, Me.LoginLabel, Me.PasswordLabel, Me.ServerBox, Me.LoginBox, Me.PasswordBox, Me.CheckButton, Me.StatusLabel})
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Size = New System.Drawing.Size(446, 300)
        Me.MainPanel.Name = "MainPanel"
        Me.WorkflowEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkflowEditor.Name = "WorkflowEditor"
        Me.SettingsPanel.Controls.Add(Me.WorkflowEditor)
        Me.SettingsPanel.Location = New System.Drawing.Point(0, 0)
        Me.SettingsPanel.Size = New System.Drawing.Size(446, 300)
        Me.SettingsPanel.Name = "SettingsPanel"
        Me.SettingsPanel.Visible = False
        Me.SaveButton.Enabled = False
        Me.SaveButton.Location = New System.Drawing.Point(284, 306)
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Values.Text = "Finish"
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(365, 306)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Values.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(446, 336)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MainPanel, Me.SettingsPanel, Me.SaveButton, Me.CloseButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmMySQLServerWizard"
        Me.Text = "Server setup"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents MainPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents ServerLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoginLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents ServerBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LoginBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PasswordBox As Telvanor.Controls.TelvanorTextboxPassword
    Friend WithEvents CheckButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents StatusLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents SettingsPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents WorkflowEditor As Telvanor.Controls.WorkflowSettingsEditor
    Friend WithEvents SaveButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents CloseButton As Krypton.Toolkit.KryptonButton
End Class
