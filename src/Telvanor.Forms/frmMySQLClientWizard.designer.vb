<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySQLClientWizard
    Inherits Telvanor.Forms.TelvanorForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMySQLClientWizard))
        Me.FormLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ServerLabel = New Krypton.Toolkit.KryptonLabel()
        Me.LoginLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordLabel = New Krypton.Toolkit.KryptonLabel()
        Me.PasswordBox = New Telvanor.Controls.TelvanorTextboxPassword()
        Me.LoginBox = New Krypton.Toolkit.KryptonTextBox()
        Me.ServerBox = New Krypton.Toolkit.KryptonTextBox()
        Me.CheckLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckButton = New Krypton.Toolkit.KryptonButton()
        Me.FooterLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.SaveButton = New Krypton.Toolkit.KryptonButton()
        Me.FinishButton = New Krypton.Toolkit.KryptonButton()
        Me.HelpLink = New Telvanor.Controls.TelvanorLinkLabel()
        Me.StatusLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.SidebarPicture = New System.Windows.Forms.PictureBox()
        Me.TitleLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.HeaderPanel = New Krypton.Toolkit.KryptonPanel()
        Me.HeadingLabel = New Krypton.Toolkit.KryptonLabel()
        Me.AttentionLabel = New Krypton.Toolkit.KryptonWrapLabel()
        Me.IconPicture = New System.Windows.Forms.PictureBox()
        Me.ContentPanel = New Krypton.Toolkit.KryptonPanel()
        Me.FormLayout.SuspendLayout()
        Me.CheckLayout.SuspendLayout()
        Me.FooterLayout.SuspendLayout()
        CType(Me.SidebarPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPanel, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContentPanel, System.Windows.Forms.Control).SuspendLayout()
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
        Me.FormLayout.Location = New System.Drawing.Point(124, 48)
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
        Me.ServerLabel.Name = "btnSave"
        Me.ServerLabel.Size = New System.Drawing.Size(107, 23)
        Me.ServerLabel.TabIndex = 0
        Me.ServerLabel.Values.Text = "Сервер:"
        '
        'LoginLabel
        '
        Me.LoginLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginLabel.Location = New System.Drawing.Point(3, 32)
        Me.LoginLabel.Name = "btnFinish"
        Me.LoginLabel.Size = New System.Drawing.Size(107, 23)
        Me.LoginLabel.TabIndex = 2
        Me.LoginLabel.Values.Text = "Логин:"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordLabel.Location = New System.Drawing.Point(3, 61)
        Me.PasswordLabel.Name = "Label5"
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
        Me.CheckLayout.BackColor = System.Drawing.Color.Transparent
        Me.CheckLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckLayout.ColumnCount = 2
        Me.CheckLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.CheckLayout.Controls.Add(Me.CheckButton, 1, 0)
        Me.CheckLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckLayout.Location = New System.Drawing.Point(113, 86)
        Me.CheckLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckLayout.Name = "TableLayoutPanel5"
        Me.CheckLayout.RowCount = 1
        Me.CheckLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckLayout.Size = New System.Drawing.Size(331, 205)
        Me.CheckLayout.TabIndex = 8
        '
        'CheckButton
        '
        Me.CheckButton.Location = New System.Drawing.Point(253, 3)
        Me.CheckButton.Name = "btnCheck"
        Me.CheckButton.Size = New System.Drawing.Size(75, 23)
        Me.CheckButton.TabIndex = 0
        Me.CheckButton.Values.Text = "Проверить"
        '
        'FooterLayout
        '
        Me.FooterLayout.BackColor = System.Drawing.Color.Transparent
        Me.FooterLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FooterLayout.ColumnCount = 4
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.FooterLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.FooterLayout.Controls.Add(Me.SaveButton, 2, 0)
        Me.FooterLayout.Controls.Add(Me.FinishButton, 3, 0)
        Me.FooterLayout.Controls.Add(Me.HelpLink, 0, 0)
        Me.FooterLayout.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterLayout.Location = New System.Drawing.Point(0, 298)
        Me.FooterLayout.Name = "TableLayoutPanel3"
        Me.FooterLayout.RowCount = 1
        Me.FooterLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FooterLayout.Size = New System.Drawing.Size(575, 30)
        Me.FooterLayout.TabIndex = 1
        '
        'SaveButton
        '
        Me.SaveButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveButton.Enabled = False
        Me.SaveButton.Location = New System.Drawing.Point(416, 3)
        Me.SaveButton.Name = "btnSave"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Values.Text = "Сохранить"
        '
        'FinishButton
        '
        Me.FinishButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FinishButton.Location = New System.Drawing.Point(497, 3)
        Me.FinishButton.Name = "btnFinish"
        Me.FinishButton.Size = New System.Drawing.Size(75, 23)
        Me.FinishButton.TabIndex = 1
        Me.FinishButton.Values.Text = "Закрыть"
        '
        'HelpLink
        '
        Me.HelpLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpLink.Location = New System.Drawing.Point(3, 3)
        Me.HelpLink.Name = "TelvanorLinkLabel1"
        Me.HelpLink.Size = New System.Drawing.Size(407, 24)
        Me.HelpLink.TabIndex = 2
        Me.HelpLink.Url = "https://dev.mysql.com/doc/refman/8.0/ru/windows-installation.html"
        Me.HelpLink.Values.Text = "Помощь по установке"
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = False
        Me.StatusLabel.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.StatusLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.StatusLabel.Location = New System.Drawing.Point(3, 69)
        Me.StatusLabel.Name = "lblStatus"
        Me.StatusLabel.Size = New System.Drawing.Size(436, 54)
        '
        'SidebarPicture
        '
        Me.SidebarPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.SidebarPicture.Location = New System.Drawing.Point(0, 0)
        Me.SidebarPicture.Name = "PictureBox1"
        Me.SidebarPicture.Size = New System.Drawing.Size(124, 298)
        Me.SidebarPicture.TabIndex = 2
        Me.SidebarPicture.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.AutoSize = False
        Me.TitleLabel.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.TitleLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.TitleLabel.Location = New System.Drawing.Point(131, 5)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(441, 40)
        Me.TitleLabel.Text = "Укажите параметры подключения к серверу MySQL."
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Controls.Add(Me.HeadingLabel)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Controls.Add(Me.AttentionLabel)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Controls.Add(Me.IconPicture)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Controls.Add(Me.StatusLabel)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Location = New System.Drawing.Point(124, 166)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Name = "Panel2"
        CType(Me.HeaderPanel, System.Windows.Forms.Control).Size = New System.Drawing.Size(444, 129)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).TabIndex = 5
        '
        'HeadingLabel
        '
        Me.HeadingLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.HeadingLabel.Location = New System.Drawing.Point(57, 3)
        Me.HeadingLabel.Name = "Label7"
        Me.HeadingLabel.Size = New System.Drawing.Size(60, 16)
        Me.HeadingLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.HeadingLabel.TabIndex = 12
        Me.HeadingLabel.Values.Text = "ВНИМАНИЕ"
        '
        'AttentionLabel
        '
        Me.AttentionLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AttentionLabel.AutoSize = False
        Me.AttentionLabel.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.AttentionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.AttentionLabel.LabelStyle = Krypton.Toolkit.LabelStyle.NormalPanel
        Me.AttentionLabel.Location = New System.Drawing.Point(57, 20)
        Me.AttentionLabel.Name = "lblAttention"
        Me.AttentionLabel.Size = New System.Drawing.Size(384, 49)
        Me.AttentionLabel.Text = "В настоящий момент поддерживается ограниченное число функций для подключения к М" & _
    "ySQL SERVER"
        '
        'IconPicture
        '
        Me.IconPicture.BackColor = System.Drawing.Color.Transparent
        Me.IconPicture.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.IconPicture.Location = New System.Drawing.Point(3, 3)
        Me.IconPicture.Name = "PictureBox2"
        Me.IconPicture.Size = New System.Drawing.Size(48, 48)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.IconPicture.TabIndex = 10
        Me.IconPicture.TabStop = False
        '
        'ContentPanel
        '
        CType(Me.ContentPanel, System.Windows.Forms.Control).Controls.Add(Me.TitleLabel)
        CType(Me.ContentPanel, System.Windows.Forms.Control).Controls.Add(Me.FooterLayout)
        CType(Me.ContentPanel, System.Windows.Forms.Control).Controls.Add(Me.HeaderPanel)
        CType(Me.ContentPanel, System.Windows.Forms.Control).Controls.Add(Me.FormLayout)
        CType(Me.ContentPanel, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Fill
        CType(Me.ContentPanel, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.ContentPanel, System.Windows.Forms.Control).Name = "KryptonPanel1"
        CType(Me.ContentPanel, System.Windows.Forms.Control).Size = New System.Drawing.Size(575, 328)
        CType(Me.ContentPanel, System.Windows.Forms.Control).TabIndex = 7
        '
        'frmMySQLClientWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 328)
        Me.Controls.Add(Me.SidebarPicture)
        Me.Controls.Add(Me.ContentPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMySQLClientWizard"
        Me.Text = "Настройка подключения к серверу"
        Me.FormLayout.ResumeLayout(False)
        Me.FormLayout.PerformLayout()
        Me.CheckLayout.ResumeLayout(False)
        Me.FooterLayout.ResumeLayout(False)
        Me.FooterLayout.PerformLayout()
        CType(Me.SidebarPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPanel, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.HeaderPanel, System.Windows.Forms.Control).PerformLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContentPanel, System.Windows.Forms.Control).ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FooterLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SaveButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents FinishButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents FormLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ServerLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoginLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents PasswordBox As Telvanor.Controls.TelvanorTextboxPassword
    Friend WithEvents LoginBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ServerBox As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CheckLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents StatusLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents SidebarPicture As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents HeaderPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents HeadingLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents AttentionLabel As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents HelpLink As Telvanor.Controls.TelvanorLinkLabel
    Friend WithEvents ContentPanel As Krypton.Toolkit.KryptonPanel
End Class
