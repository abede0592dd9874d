<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreferencesForm
    Inherits Telvanor.Forms.TelvanorForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreferencesForm))
        Me.MainPanel = New Krypton.Toolkit.KryptonPanel()
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.CancelButton = New Krypton.Toolkit.KryptonButton()
        Me.OkButton = New Krypton.Toolkit.KryptonButton()
        Me.Preferences = New Telvanor.Controls.PreferencesEditor()
        Me.DocServerSettings = New DocServerSettingsEditor()
        Me.ShowNotificationsCheck = New Krypton.Toolkit.KryptonCheckBox()
        Me.PrintScreenKeyCheck = New Krypton.Toolkit.KryptonCheckBox()
        Me.RestoreSentencesCheck = New Krypton.Toolkit.KryptonCheckBox()
        Me.HeaderLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.TitleLabel = New Krypton.Toolkit.KryptonLabel()
        Me.StartMinimizedCheck = New Krypton.Toolkit.KryptonCheckBox()
        Me.AutostartCheck = New Krypton.Toolkit.KryptonCheckBox()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.ButtonLayout.SuspendLayout()
        Me.HeaderLayout.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.MainLayout)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "KryptonPanel1"
        Me.MainPanel.Size = New System.Drawing.Size(490, 359)
        Me.MainPanel.TabIndex = 0
        '
        'MainLayout
        '
        Me.MainLayout.BackColor = System.Drawing.Color.Transparent
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.ButtonLayout, 0, 9)
        Me.MainLayout.Controls.Add(Me.Preferences, 0, 0)
        Me.MainLayout.Controls.Add(Me.DocServerSettings, 0, 7)
        Me.MainLayout.Controls.Add(Me.ShowNotificationsCheck, 0, 1)
        Me.MainLayout.Controls.Add(Me.PrintScreenKeyCheck, 0, 5)
        Me.MainLayout.Controls.Add(Me.RestoreSentencesCheck, 0, 6)
        Me.MainLayout.Controls.Add(Me.HeaderLayout, 0, 4)
        Me.MainLayout.Controls.Add(Me.StartMinimizedCheck, 0, 2)
        Me.MainLayout.Controls.Add(Me.AutostartCheck, 0, 3)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "TableLayoutPanel1"
        Me.MainLayout.RowCount = 10
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayout.Size = New System.Drawing.Size(490, 359)
        Me.MainLayout.TabIndex = 0
        '
        'ButtonLayout
        '
        Me.ButtonLayout.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLayout.ColumnCount = 3
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ButtonLayout.Controls.Add(Me.CancelButton, 2, 0)
        Me.ButtonLayout.Controls.Add(Me.OkButton, 1, 0)
        Me.ButtonLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonLayout.Location = New System.Drawing.Point(3, 325)
        Me.ButtonLayout.Name = "TableLayoutPanel2"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.ButtonLayout.Size = New System.Drawing.Size(484, 31)
        Me.ButtonLayout.TabIndex = 1
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(391, 3)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Values.Text = "Cancel"
        '
        'OkButton
        '
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Location = New System.Drawing.Point(295, 3)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Values.Text = "Save"
        '
        'Preferences
        '
        Me.Preferences.BackColor = System.Drawing.Color.Transparent
        Me.Preferences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Preferences.IsDirty = False
        Me.Preferences.Location = New System.Drawing.Point(3, 3)
        Me.Preferences.MaximumSize = New System.Drawing.Size(0, 84)
        Me.Preferences.MinimumSize = New System.Drawing.Size(388, 84)
        Me.Preferences.Name = "PreferencesEditor1"
        Me.Preferences.Size = New System.Drawing.Size(484, 84)
        Me.Preferences.TabIndex = 2
        '
        'DocServerSettings
        '
        Me.DocServerSettings.BackColor = System.Drawing.Color.Transparent
        Me.DocServerSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocServerSettings.IsDirty = False
        Me.DocServerSettings.Location = New System.Drawing.Point(3, 251)
        Me.DocServerSettings.MaximumSize = New System.Drawing.Size(0, 59)
        Me.DocServerSettings.MinimumSize = New System.Drawing.Size(388, 59)
        Me.DocServerSettings.Name = "TelvanorDocServerSettingsEditor1"
        Me.DocServerSettings.Size = New System.Drawing.Size(484, 59)
        Me.DocServerSettings.TabIndex = 3
        '
        'ShowNotificationsCheck
        '
        Me.ShowNotificationsCheck.Location = New System.Drawing.Point(12, 93)
        Me.ShowNotificationsCheck.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.ShowNotificationsCheck.Name = "chkShowNotifications"
        Me.ShowNotificationsCheck.Size = New System.Drawing.Size(124, 20)
        Me.ShowNotificationsCheck.TabIndex = 4
        Me.ShowNotificationsCheck.Values.Text = "Show notifications"
        '
        'PrintScreenKeyCheck
        '
        Me.PrintScreenKeyCheck.Location = New System.Drawing.Point(12, 199)
        Me.PrintScreenKeyCheck.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.PrintScreenKeyCheck.Name = "chkUsePrintScreenkey"
        Me.PrintScreenKeyCheck.Size = New System.Drawing.Size(311, 20)
        Me.PrintScreenKeyCheck.TabIndex = 5
        Me.PrintScreenKeyCheck.Values.Text = "Use a PrintScreen key command to take a screenshot"
        '
        'RestoreSentencesCheck
        '
        Me.RestoreSentencesCheck.Location = New System.Drawing.Point(12, 225)
        Me.RestoreSentencesCheck.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.RestoreSentencesCheck.Name = "chkRestoreSentences"
        Me.RestoreSentencesCheck.Size = New System.Drawing.Size(122, 20)
        Me.RestoreSentencesCheck.TabIndex = 6
        Me.RestoreSentencesCheck.Values.Text = "Restore sentences"
        '
        'HeaderLayout
        '
        Me.HeaderLayout.AutoSize = True
        Me.HeaderLayout.ColumnCount = 2
        Me.HeaderLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.HeaderLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HeaderLayout.Controls.Add(Me.LogoPictureBox, 0, 0)
        Me.HeaderLayout.Controls.Add(Me.TitleLabel, 1, 0)
        Me.HeaderLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderLayout.Location = New System.Drawing.Point(3, 168)
        Me.HeaderLayout.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.HeaderLayout.Name = "TableLayoutPanel3"
        Me.HeaderLayout.RowCount = 1
        Me.HeaderLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.HeaderLayout.Size = New System.Drawing.Size(487, 28)
        Me.HeaderLayout.TabIndex = 7
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(3, 3)
        Me.LogoPictureBox.Name = "PictureBox1"
        Me.LogoPictureBox.Size = New System.Drawing.Size(22, 22)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TitleLabel.Location = New System.Drawing.Point(31, 6)
        Me.TitleLabel.Name = "KryptonLabel1"
        Me.TitleLabel.Size = New System.Drawing.Size(61, 16)
        Me.TitleLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Values.Text = "Options"
        '
        'StartMinimizedCheck
        '
        Me.StartMinimizedCheck.Location = New System.Drawing.Point(12, 119)
        Me.StartMinimizedCheck.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.StartMinimizedCheck.Name = "chkStartMinimized"
        Me.StartMinimizedCheck.Size = New System.Drawing.Size(109, 20)
        Me.StartMinimizedCheck.TabIndex = 8
        Me.StartMinimizedCheck.Values.Text = "Start minimized"
        '
        'AutostartCheck
        '
        Me.AutostartCheck.Location = New System.Drawing.Point(12, 145)
        Me.AutostartCheck.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.AutostartCheck.Name = "chkAutostart"
        Me.AutostartCheck.Size = New System.Drawing.Size(187, 20)
        Me.AutostartCheck.TabIndex = 9
        Me.AutostartCheck.Values.Text = "Automatically start with Windows"
        '
        'PreferencesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 359)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Preferences"
        Me.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Border.Rounding = -1.0!
        Me.Text = "Preferences"
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        Me.ButtonLayout.ResumeLayout(False)
        Me.HeaderLayout.ResumeLayout(False)
        Me.HeaderLayout.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainPanel As Krypton.Toolkit.KryptonPanel
    Friend WithEvents MainLayout As TableLayoutPanel
    Friend WithEvents ButtonLayout As TableLayoutPanel
    Friend WithEvents CancelButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As Krypton.Toolkit.KryptonButton
    Friend WithEvents Preferences As Telvanor.Controls.PreferencesEditor
    Friend WithEvents DocServerSettings As DocServerSettingsEditor
    Friend WithEvents ShowNotificationsCheck As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PrintScreenKeyCheck As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RestoreSentencesCheck As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HeaderLayout As TableLayoutPanel
    Friend WithEvents LogoPictureBox As PictureBox
    Friend WithEvents TitleLabel As Krypton.Toolkit.KryptonLabel
    Friend WithEvents StartMinimizedCheck As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents AutostartCheck As Krypton.Toolkit.KryptonCheckBox
End Class
