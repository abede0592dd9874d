<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WebSettingsEditor
    Inherits TelvanorControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel7 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents Label1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIP As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtPort As Krypton.Toolkit.KryptonTextBox

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(WebSettingsEditor))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.TableLayoutPanel7 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label1 = New Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.txtIP = New Krypton.Toolkit.KryptonTextBox()
        Me.txtPort = New Krypton.Toolkit.KryptonTextBox()
        Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PictureBox3 = New PictureBox()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 0, 4)
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
        Me.TableLayoutPanel1.Location = New Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New Drawing.Size(402, 90)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackgroundImage = CType(resources.GetObject("TableLayoutPanel7.BackgroundImage"), Drawing.Image)
        Me.TableLayoutPanel7.BackgroundImageLayout = ImageLayout.None
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.txtIP, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.txtPort, 1, 2)
        Me.TableLayoutPanel7.Dock = DockStyle.Fill
        Me.TableLayoutPanel7.Location = New Drawing.Point(0, 29)
        Me.TableLayoutPanel7.Margin = New Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New Drawing.Size(402, 61)
        Me.TableLayoutPanel7.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Drawing.Size(137, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Values.Text = "IP"
        '
        'Label2
        '
        Me.Label2.Location = New Drawing.Point(3, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Drawing.Size(33, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Values.Text = "Port"
        '
        'txtIP
        '
        Me.txtIP.Dock = DockStyle.Fill
        Me.txtIP.Location = New Drawing.Point(146, 3)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New Drawing.Size(253, 23)
        Me.txtIP.TabIndex = 6
        '
        'txtPort
        '
        Me.txtPort.Dock = DockStyle.Fill
        Me.txtPort.Location = New Drawing.Point(146, 32)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New Drawing.Size(253, 23)
        Me.txtPort.TabIndex = 7
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackgroundImage = CType(resources.GetObject("TableLayoutPanel6.BackgroundImage"), Drawing.Image)
        Me.TableLayoutPanel6.BackgroundImageLayout = ImageLayout.None
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel6.Dock = DockStyle.Fill
        Me.TableLayoutPanel6.Location = New Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New Drawing.Size(402, 29)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), Drawing.Image)
        Me.PictureBox3.Location = New Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New Drawing.Size(22, 22)
        Me.PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.Dock = DockStyle.Fill
        Me.Label5.Font = New Drawing.Font("Arial", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New Drawing.Point(31, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Drawing.Size(368, 23)
        Me.Label5.StateCommon.ShortText.Font = New Drawing.Font("Arial", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.TabIndex = 1
        Me.Label5.Values.Text = "UDP Settings"
        '
        'WebSettingsEditor
        '
        Me.AutoScaleDimensions = New Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New Drawing.Size(402, 90)
        Me.Name = "WebSettingsEditor"
        Me.Size = New Drawing.Size(402, 90)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
