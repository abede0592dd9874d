<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkflowSettingsEditor
    Inherits Telvanor.Controls.TelvanorControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkflowSettingsEditor))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.TableLayoutPanel7 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label11 = New Krypton.Toolkit.KryptonLabel()
        Me.Label9 = New Krypton.Toolkit.KryptonLabel()
        Me.Label7 = New Krypton.Toolkit.KryptonLabel()
        Me.Label6 = New Krypton.Toolkit.KryptonLabel()
        Me.Label8 = New Krypton.Toolkit.KryptonLabel()
        Me.txtEmailAddress = New Krypton.Toolkit.KryptonTextBox()
        Me.Label10 = New Krypton.Toolkit.KryptonLabel()
        Me.txtImapServer = New Krypton.Toolkit.KryptonTextBox()
        Me.txtImapPort = New Krypton.Toolkit.KryptonTextBox()
        Me.Label1 = New Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.txtSmtpServer = New Krypton.Toolkit.KryptonTextBox()
        Me.txtSmtpPort = New Krypton.Toolkit.KryptonTextBox()
        Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.txtInputDirectory = New TextboxFolder()
        Me.txtOutputDirectory = New TextboxFolder()
        Me.txtEmailPassword = New TelvanorTextboxPassword()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(402, 271)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackgroundImage = CType(resources.GetObject("TableLayoutPanel7.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label11, 0, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtInputDirectory, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtOutputDirectory, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.txtEmailAddress, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.txtEmailPassword, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.Label10, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.txtImapServer, 1, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.txtImapPort, 1, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.Label1, 0, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.Label2, 0, 9)
        Me.TableLayoutPanel7.Controls.Add(Me.txtSmtpServer, 1, 8)
        Me.TableLayoutPanel7.Controls.Add(Me.txtSmtpPort, 1, 9)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 29)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 11
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(402, 242)
        Me.TableLayoutPanel7.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 20)
        Me.Label11.TabIndex = 10
        Me.Label11.Values.Text = "Port:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Values.Text = "Password:"
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Location = New System.Drawing.Point(3, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Values.Text = "Output Directory Path:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Values.Text = "Input Directory Path:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 5
        Me.Label8.Values.Text = "Email Address:"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmailAddress.Location = New System.Drawing.Point(146, 59)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(253, 23)
        Me.txtEmailAddress.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(3, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 20)
        Me.Label10.TabIndex = 9
        Me.Label10.Values.Text = "IMAP Server:"
        '
        'txtImapServer
        '
        Me.txtImapServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtImapServer.Location = New System.Drawing.Point(146, 116)
        Me.txtImapServer.Name = "txtImapServer"
        Me.txtImapServer.Size = New System.Drawing.Size(253, 23)
        Me.txtImapServer.TabIndex = 4
        '
        'txtImapPort
        '
        Me.txtImapPort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtImapPort.Location = New System.Drawing.Point(146, 145)
        Me.txtImapPort.Name = "txtImapPort"
        Me.txtImapPort.Size = New System.Drawing.Size(253, 23)
        Me.txtImapPort.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 174)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Values.Text = "SMTP Server:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Values.Text = "Port:"
        '
        'txtSmtpServer
        '
        Me.txtSmtpServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSmtpServer.Location = New System.Drawing.Point(146, 174)
        Me.txtSmtpServer.Name = "txtSmtpServer"
        Me.txtSmtpServer.Size = New System.Drawing.Size(253, 23)
        Me.txtSmtpServer.TabIndex = 6
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSmtpPort.Location = New System.Drawing.Point(146, 203)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(253, 23)
        Me.txtSmtpPort.TabIndex = 7
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackgroundImage = CType(resources.GetObject("TableLayoutPanel6.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(402, 29)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(31, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(368, 23)
        Me.Label5.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.TabIndex = 1
        Me.Label5.Values.Text = "Email account"
        '
        'txtInputDirectory
        '
        Me.txtInputDirectory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInputDirectory.Location = New System.Drawing.Point(146, 3)
        Me.txtInputDirectory.MaximumSize = New System.Drawing.Size(0, 22)
        Me.txtInputDirectory.MinimumSize = New System.Drawing.Size(100, 22)
        Me.txtInputDirectory.Name = "txtInputDirectory"
        Me.txtInputDirectory.Size = New System.Drawing.Size(253, 22)
        Me.txtInputDirectory.TabIndex = 0
        '
        'txtOutputDirectory
        '
        Me.txtOutputDirectory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutputDirectory.Location = New System.Drawing.Point(146, 31)
        Me.txtOutputDirectory.MaximumSize = New System.Drawing.Size(0, 22)
        Me.txtOutputDirectory.MinimumSize = New System.Drawing.Size(100, 22)
        Me.txtOutputDirectory.Name = "txtOutputDirectory"
        Me.txtOutputDirectory.Size = New System.Drawing.Size(253, 22)
        Me.txtOutputDirectory.TabIndex = 1
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmailPassword.Editable = True
        Me.txtEmailPassword.Location = New System.Drawing.Point(146, 88)
        Me.txtEmailPassword.MaximumSize = New System.Drawing.Size(0, 22)
        Me.txtEmailPassword.MinimumSize = New System.Drawing.Size(100, 22)
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.Size = New System.Drawing.Size(253, 22)
        Me.txtEmailPassword.TabIndex = 3
        '
        'WorkflowSettingsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(402, 191)
        Me.Name = "WorkflowSettingsEditor"
        Me.Size = New System.Drawing.Size(402, 271)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel7 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents Label11 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label9 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label6 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtInputDirectory As TextboxFolder
    Friend WithEvents txtOutputDirectory As TextboxFolder
    Friend WithEvents Label8 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEmailAddress As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtEmailPassword As TelvanorTextboxPassword
    Friend WithEvents Label10 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtImapServer As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtImapPort As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Label1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSmtpServer As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtSmtpPort As Krypton.Toolkit.KryptonTextBox
End Class
