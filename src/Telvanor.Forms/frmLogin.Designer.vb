<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits TelvanorForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.RootLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.CancelButton = New Krypton.Toolkit.KryptonButton()
        Me.OkButton = New Krypton.Toolkit.KryptonButton()
        Me.CredentialsLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.LoginTextBox = New Krypton.Toolkit.KryptonTextBox()
        Me.PasswordTextBox = New Krypton.Toolkit.KryptonTextBox()
        Me.LoginLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordLabel = New Krypton.Toolkit.KryptonLabel()
        Me.ContentPanel = New Krypton.Toolkit.KryptonPanel()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.RootLayout.SuspendLayout()
        Me.ButtonLayout.SuspendLayout()
        Me.CredentialsLayout.SuspendLayout()
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RootLayout
        '
        Me.RootLayout.BackColor = System.Drawing.Color.Transparent
        Me.RootLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RootLayout.ColumnCount = 1
        Me.RootLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RootLayout.Controls.Add(Me.ButtonLayout, 0, 2)
        Me.RootLayout.Controls.Add(Me.CredentialsLayout, 0, 1)
        Me.RootLayout.Controls.Add(Me.LogoPictureBox, 0, 0)
        Me.RootLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RootLayout.Location = New System.Drawing.Point(0, 0)
        Me.RootLayout.Name = "RootLayout"
        Me.RootLayout.RowCount = 3
        Me.RootLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.RootLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.RootLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RootLayout.Size = New System.Drawing.Size(299, 159)
        Me.RootLayout.TabIndex = 0
        '
        'ButtonLayout
        '
        Me.ButtonLayout.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonLayout.ColumnCount = 3
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonLayout.Controls.Add(Me.CancelButton, 2, 0)
        Me.ButtonLayout.Controls.Add(Me.OkButton, 1, 0)
        Me.ButtonLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonLayout.Location = New System.Drawing.Point(3, 125)
        Me.ButtonLayout.Name = "ButtonLayout"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.ButtonLayout.Size = New System.Drawing.Size(293, 31)
        Me.ButtonLayout.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(215, 3)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Values.Text = "Cancel"
        '
        'OkButton
        '
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Location = New System.Drawing.Point(134, 3)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Values.Text = "Ok"
        '
        'CredentialsLayout
        '
        Me.CredentialsLayout.BackColor = System.Drawing.Color.Transparent
        Me.CredentialsLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CredentialsLayout.ColumnCount = 2
        Me.CredentialsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.CredentialsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CredentialsLayout.Controls.Add(Me.LoginTextBox, 1, 1)
        Me.CredentialsLayout.Controls.Add(Me.PasswordTextBox, 1, 2)
        Me.CredentialsLayout.Controls.Add(Me.LoginLabel, 0, 1)
        Me.CredentialsLayout.Controls.Add(Me.PasswordLabel, 0, 2)
        Me.CredentialsLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CredentialsLayout.Location = New System.Drawing.Point(3, 59)
        Me.CredentialsLayout.Name = "CredentialsLayout"
        Me.CredentialsLayout.RowCount = 3
        Me.CredentialsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.CredentialsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.CredentialsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.CredentialsLayout.Size = New System.Drawing.Size(293, 60)
        Me.CredentialsLayout.TabIndex = 2
        '
        'LoginTextBox
        '
        Me.LoginTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginTextBox.Location = New System.Drawing.Point(103, 3)
        Me.LoginTextBox.Name = "LoginTextBox"
        Me.LoginTextBox.ShortcutsEnabled = False
        Me.LoginTextBox.Size = New System.Drawing.Size(187, 23)
        Me.LoginTextBox.TabIndex = 0
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordTextBox.Location = New System.Drawing.Point(103, 32)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.PasswordTextBox.ShortcutsEnabled = False
        Me.PasswordTextBox.Size = New System.Drawing.Size(187, 23)
        Me.PasswordTextBox.TabIndex = 1
        Me.PasswordTextBox.UseSystemPasswordChar = True
        '
        'LoginLabel
        '
        Me.LoginLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginLabel.Location = New System.Drawing.Point(3, 3)
        Me.LoginLabel.Name = "LoginLabel"
        Me.LoginLabel.Size = New System.Drawing.Size(94, 23)
        Me.LoginLabel.TabIndex = 4
        Me.LoginLabel.Values.Text = "Login"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordLabel.Location = New System.Drawing.Point(3, 32)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(94, 25)
        Me.PasswordLabel.TabIndex = 5
        Me.PasswordLabel.Values.Text = "Password"
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.RootLayout)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(299, 159)
        Me.ContentPanel.TabIndex = 6
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = ImageResources.Logo
        Me.LogoPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(299, 56)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 3
        Me.LogoPictureBox.TabStop = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(299, 159)
        Me.Controls.Add(Me.ContentPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = -1.0!
        Me.Text = "Telvanor - Login"
        Me.RootLayout.ResumeLayout(False)
        Me.RootLayout.PerformLayout()
        Me.ButtonLayout.ResumeLayout(False)
        Me.CredentialsLayout.ResumeLayout(False)
        Me.CredentialsLayout.PerformLayout()
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RootLayout As TableLayoutPanel
    Friend WithEvents ButtonLayout As TableLayoutPanel
    Friend WithEvents CancelButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents CredentialsLayout As TableLayoutPanel
    Friend WithEvents LoginTextBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PasswordTextBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LoginLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents LogoPictureBox As PictureBox
    Friend WithEvents ContentPanel As Krypton.Toolkit.KryptonPanel
End Class
