<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class frmMySQLWebServerWizard
    Inherits TelvanorForm

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMySQLWebServerWizard))
        Me.FormLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ServerLabel = New Krypton.Toolkit.KryptonLabel()
        Me.LoginLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordBox = New Telvanor.Controls.TelvanorTextboxPassword()
        Me.LoginBox = New Krypton.Toolkit.KryptonTextBox()
        Me.ServerBox = New Krypton.Toolkit.KryptonTextBox()
        Me.CheckLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckButton = New Krypton.Toolkit.KryptonButton()
        Me.ButtonBar = New System.Windows.Forms.TableLayoutPanel()
        Me.SaveButton = New Krypton.Toolkit.KryptonButton()
        Me.CancelButton = New Krypton.Toolkit.KryptonButton()
        Me.HelpLink = New Telvanor.Controls.TelvanorLinkLabel()
        Me.StatusLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.HeadingLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.NoticePanel = New Krypton.Toolkit.KryptonPanel()
        Me.AttentionLabel = New Krypton.Toolkit.KryptonLabel()
        Me.DescriptionLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.AttentionIcon = New System.Windows.Forms.PictureBox()
        Me.BodyPanel = New Krypton.Toolkit.KryptonPanel()
        Me.MainPanel = New Krypton.Toolkit.KryptonPanel()
        Me.SettingsPanel = New Krypton.Toolkit.KryptonPanel()
        Me.SoftwareEditor = New Telvanor.Controls.ThirdPartySoftwareEditor()
        Me.WebEditor = New Telvanor.Controls.WebSettingsEditor()
        Me.FormLayout.SuspendLayout()
        Me.CheckLayout.SuspendLayout()
        Me.ButtonBar.SuspendLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoticePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NoticePanel.SuspendLayout()
        CType(Me.AttentionIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BodyPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BodyPanel.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.SettingsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormLayout
        '
        Me.FormLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormLayout.BackColor = System.Drawing.Color.Transparent
        Me.FormLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FormLayout.ColumnCount = 2
        Me.FormLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.FormLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FormLayout.Controls.Add(Me.ServerLabel, 0, 0)
        Me.FormLayout.Controls.Add(Me.LoginLabel, 0, 1)
        Me.FormLayout.Controls.Add(Me.PasswordLabel, 0, 2)
        Me.FormLayout.Controls.Add(Me.PasswordBox, 1, 2)
        Me.FormLayout.Controls.Add(Me.LoginBox, 1, 1)
        Me.FormLayout.Controls.Add(Me.ServerBox, 1, 0)
        Me.FormLayout.Controls.Add(Me.CheckLayout, 1, 3)
        Me.FormLayout.Location = New System.Drawing.Point(-1, 0)
        Me.FormLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.FormLayout.Name = "TableLayoutPanel2"
        Me.FormLayout.RowCount = 4
        Me.FormLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.FormLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.FormLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.FormLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.FormLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.FormLayout.Size = New System.Drawing.Size(444, 113)
        Me.FormLayout.TabIndex = 2
        '
        'ServerLabel
        '
        Me.ServerLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerLabel.Location = New System.Drawing.Point(3, 3)
        Me.ServerLabel.Name = "KryptonLabel4"
        Me.ServerLabel.Size = New System.Drawing.Size(107, 23)
        Me.ServerLabel.TabIndex = 0
        Me.ServerLabel.Values.Text = "Сервер:"
        '
        'LoginLabel
        '
        Me.LoginLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginLabel.Location = New System.Drawing.Point(3, 32)
        Me.LoginLabel.Name = "KryptonLabel5"
        Me.LoginLabel.Size = New System.Drawing.Size(107, 23)
        Me.LoginLabel.TabIndex = 2
        Me.LoginLabel.Values.Text = "Логин:"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordLabel.Location = New System.Drawing.Point(3, 61)
        Me.PasswordLabel.Name = "KryptonLabel2"
        Me.PasswordLabel.Size = New System.Drawing.Size(107, 22)
        Me.PasswordLabel.TabIndex = 3
        Me.PasswordLabel.Values.Text = "Пароль:"
        '
        'PasswordBox
        '
        Me.PasswordBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordBox.Editable = True
        Me.PasswordBox.Location = New System.Drawing.Point(116, 61)
        Me.PasswordBox.MaximumSize = New System.Drawing.Size(0, 22)
        Me.PasswordBox.MinimumSize = New System.Drawing.Size(100, 22)
        Me.PasswordBox.Name = "txtPassword"
        Me.PasswordBox.Size = New System.Drawing.Size(325, 22)
        Me.PasswordBox.TabIndex = 2
        '
        'LoginBox
        '
        Me.LoginBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginBox.Location = New System.Drawing.Point(116, 32)
        Me.LoginBox.Name = "txtLogin"
        Me.LoginBox.Size = New System.Drawing.Size(325, 23)
        Me.LoginBox.TabIndex = 1
        '
        'ServerBox
        '
        Me.ServerBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServerBox.Location = New System.Drawing.Point(116, 3)
        Me.ServerBox.Name = "txtServer"
        Me.ServerBox.Size = New System.Drawing.Size(325, 23)
        Me.ServerBox.TabIndex = 0
        '
        'CheckLayout
        '
        Me.CheckLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckLayout.ColumnCount = 2
        Me.CheckLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.CheckLayout.Controls.Add(Me.CheckButton, 1, 0)
        Me.CheckLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckLayout.Location = New System.Drawing.Point(113, 86)
        Me.CheckLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckLayout.Name = "TableLayoutPanel4"
        Me.CheckLayout.RowCount = 1
        Me.CheckLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckLayout.Size = New System.Drawing.Size(331, 30)
        Me.CheckLayout.TabIndex = 8
        '
        'CheckButton
        '
        Me.CheckButton.Location = New System.Drawing.Point(253, 3)
        Me.CheckButton.Name = "btnSave"
        Me.CheckButton.Size = New System.Drawing.Size(75, 23)
        Me.CheckButton.TabIndex = 0
        Me.CheckButton.Values.Text = "Далее"
        '
        'ButtonBar
        '
        Me.ButtonBar.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ButtonBar.ColumnCount = 4
        Me.ButtonBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonBar.Controls.Add(Me.SaveButton, 2, 0)
        Me.ButtonBar.Controls.Add(Me.CancelButton, 3, 0)
        Me.ButtonBar.Controls.Add(Me.HelpLink, 0, 0)
        Me.ButtonBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonBar.Location = New System.Drawing.Point(0, 298)
        Me.ButtonBar.Name = "TableLayoutPanel1"
        Me.ButtonBar.RowCount = 1
        Me.ButtonBar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonBar.Size = New System.Drawing.Size(575, 30)
        Me.ButtonBar.TabIndex = 1
        '
        'SaveButton
        '
        Me.SaveButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveButton.Enabled = False
        Me.SaveButton.Location = New System.Drawing.Point(416, 3)
        Me.SaveButton.Name = "btnFinish"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Values.Text = "Готово"
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(497, 3)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Values.Text = "Отмена"
        '
        'HelpLink
        '
        Me.HelpLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpLink.Location = New System.Drawing.Point(3, 3)
        Me.HelpLink.Name = "TelvanorLinkLabel1"
        Me.HelpLink.Size = New System.Drawing.Size(407, 24)
        Me.HelpLink.TabIndex = 2
        Me.HelpLink.Url = "https://github.com/pelsavio/telvanor/wiki/Installation-guide"
        Me.HelpLink.Values.Text = "Информация"
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = False
        Me.StatusLabel.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.StatusLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 69)
        Me.StatusLabel.Name = "lblStatus"
        Me.StatusLabel.Size = New System.Drawing.Size(436, 54)
        '
        'LogoPicture
        '
        Me.LogoPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(0, 0)
        Me.LogoPicture.Name = "PictureBox1"
        Me.LogoPicture.Size = New System.Drawing.Size(124, 298)
        Me.LogoPicture.TabIndex = 2
        Me.LogoPicture.TabStop = False
        '
        'HeadingLabel
        '
        Me.HeadingLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeadingLabel.AutoSize = False
        Me.HeadingLabel.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.HeadingLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.HeadingLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.HeadingLabel.Location = New System.Drawing.Point(131, 5)
        Me.HeadingLabel.Name = "Label3"
        Me.HeadingLabel.Size = New System.Drawing.Size(441, 40)
        Me.HeadingLabel.Text = "Выполнение проверки может занять заметное время в зависимости от скорости вашего " &
    "интернет-подключения."
        '
        'NoticePanel
        '
        Me.NoticePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoticePanel.Controls.Add(Me.AttentionLabel)
        Me.NoticePanel.Controls.Add(Me.DescriptionLabel)
        Me.NoticePanel.Controls.Add(Me.AttentionIcon)
        Me.NoticePanel.Controls.Add(Me.StatusLabel)
        Me.NoticePanel.Location = New System.Drawing.Point(-1, 118)
        Me.NoticePanel.Name = "Panel2"
        Me.NoticePanel.Size = New System.Drawing.Size(444, 129)
        Me.NoticePanel.TabIndex = 5
        '
        'AttentionLabel
        '
        Me.AttentionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AttentionLabel.Location = New System.Drawing.Point(57, 3)
        Me.AttentionLabel.Name = "Label7"
        Me.AttentionLabel.Size = New System.Drawing.Size(60, 16)
        Me.AttentionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.AttentionLabel.TabIndex = 12
        Me.AttentionLabel.Values.Text = "Внимание!"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionLabel.AutoSize = False
        Me.DescriptionLabel.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.DescriptionLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.DescriptionLabel.Location = New System.Drawing.Point(57, 20)
        Me.DescriptionLabel.Name = "lblAttention"
        Me.DescriptionLabel.Size = New System.Drawing.Size(384, 49)
        Me.DescriptionLabel.Text = "Все изменения, внесённые в настройки веб-приложения согласно инструкции к уста" &
    "новке, будут взяты из введённых на прошлом этапе настроек Web-Server."
        '
        'AttentionIcon
        '
        Me.AttentionIcon.BackColor = System.Drawing.Color.Transparent
        Me.AttentionIcon.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.AttentionIcon.Location = New System.Drawing.Point(3, 3)
        Me.AttentionIcon.Name = "PictureBox2"
        Me.AttentionIcon.Size = New System.Drawing.Size(48, 48)
        Me.AttentionIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.AttentionIcon.TabIndex = 10
        Me.AttentionIcon.TabStop = False
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.MainPanel)
        Me.BodyPanel.Controls.Add(Me.HeadingLabel)
        Me.BodyPanel.Controls.Add(Me.ButtonBar)
        Me.BodyPanel.Controls.Add(Me.SettingsPanel)
        Me.BodyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BodyPanel.Location = New System.Drawing.Point(0, 0)
        Me.BodyPanel.Name = "KryptonPanel1"
        Me.BodyPanel.Size = New System.Drawing.Size(575, 328)
        Me.BodyPanel.TabIndex = 7
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FormLayout)
        Me.MainPanel.Controls.Add(Me.NoticePanel)
        Me.MainPanel.Location = New System.Drawing.Point(125, 48)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Size = New System.Drawing.Size(446, 248)
        Me.MainPanel.TabIndex = 6
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Controls.Add(Me.SoftwareEditor)
        Me.SettingsPanel.Controls.Add(Me.WebEditor)
        Me.SettingsPanel.Location = New System.Drawing.Point(125, 48)
        Me.SettingsPanel.Name = "pnlSettings"
        Me.SettingsPanel.Size = New System.Drawing.Size(446, 250)
        Me.SettingsPanel.TabIndex = 7
        Me.SettingsPanel.Visible = False
        '
        'SoftwareEditor
        '
        Me.SoftwareEditor.BackColor = System.Drawing.Color.Transparent
        Me.SoftwareEditor.Dock = System.Windows.Forms.DockStyle.Top
        Me.SoftwareEditor.IsDirty = False
        Me.SoftwareEditor.Location = New System.Drawing.Point(0, 90)
        Me.SoftwareEditor.MinimumSize = New System.Drawing.Size(402, 191)
        Me.SoftwareEditor.Name = "ThirdPartySoftwareEditor1"
        Me.SoftwareEditor.Size = New System.Drawing.Size(446, 271)
        Me.SoftwareEditor.TabIndex = 1
        '
        'WebEditor
        '
        Me.WebEditor.BackColor = System.Drawing.Color.Transparent
        Me.WebEditor.Dock = System.Windows.Forms.DockStyle.Top
        Me.WebEditor.IsDirty = False
        Me.WebEditor.Location = New System.Drawing.Point(0, 0)
        Me.WebEditor.MinimumSize = New System.Drawing.Size(402, 90)
        Me.WebEditor.Name = "WebSettingsEditor1"
        Me.WebEditor.Size = New System.Drawing.Size(446, 90)
        Me.WebEditor.TabIndex = 0
        '
        'frmMySQLWebServerWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 328)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.BodyPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMySQLWebServerWizard"
        Me.Text = "Состояние почтового сервера"
        Me.FormLayout.ResumeLayout(False)
        Me.FormLayout.PerformLayout()
        Me.CheckLayout.ResumeLayout(False)
        Me.ButtonBar.ResumeLayout(False)
        Me.ButtonBar.PerformLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoticePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NoticePanel.ResumeLayout(False)
        Me.NoticePanel.PerformLayout()
        CType(Me.AttentionIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BodyPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BodyPanel.ResumeLayout(False)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.SettingsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FormLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents CheckLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PasswordLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoginLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents ServerLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordBox As Telvanor.Controls.TelvanorTextboxPassword
    Friend WithEvents LoginBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ServerBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatusLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents HeadingLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents NoticePanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents AttentionLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents DescriptionLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents AttentionIcon As System.Windows.Forms.PictureBox
    Friend WithEvents HelpLink As Telvanor.Controls.TelvanorLinkLabel
    Friend WithEvents BodyPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents MainPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents SettingsPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents SoftwareEditor As Telvanor.Controls.ThirdPartySoftwareEditor
    Friend WithEvents WebEditor As Telvanor.Controls.WebSettingsEditor
    Friend WithEvents CancelButton As Krypton.Toolkit.KryptonButton
End Class
