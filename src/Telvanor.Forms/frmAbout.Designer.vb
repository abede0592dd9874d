<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits TelvanorForm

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

    'Rozpoznán? pro nástroj Windows Forms Designer
    Private components As System.ComponentModel.IContainer

    'Tato procedura je vy?adována aplikací pro Windows Forms Designer
    'M??ete ji upravovat pomocí aplikace Windows Forms Designer.  
    'Neupravujte ji v editoru zdrojového k?du.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.btnOk = New Krypton.Toolkit.KryptonButton()
        Me.btnNewKey = New Krypton.Toolkit.KryptonButton()
        Me.Label3 = New Krypton.Toolkit.KryptonLabel()
        Me.TableLayoutPanel3 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label4 = New Krypton.Toolkit.KryptonLabel()
        Me.lblProduct = New Krypton.Toolkit.KryptonLabel()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.lblVersion = New Krypton.Toolkit.KryptonLabel()
        Me.lblLicense = New Krypton.Toolkit.KryptonLabel()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.TelvanorLinkLabel1 = New Telvanor.Controls.TelvanorLinkLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.picIcon, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TelvanorLinkLabel1, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(471, 198)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(3, 3)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(48, 48)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 0
        Me.picIcon.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackgroundImage = CType(resources.GetObject("TableLayoutPanel2.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.btnOk, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnNewKey, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(57, 167)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(411, 28)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(333, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Values.Text = "OK"
        '
        'btnNewKey
        '
        Me.btnNewKey.Location = New System.Drawing.Point(227, 3)
        Me.btnNewKey.Name = "btnNewKey"
        Me.btnNewKey.Size = New System.Drawing.Size(100, 23)
        Me.btnNewKey.TabIndex = 2
        Me.btnNewKey.Values.Text = "New activation key"
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(57, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(411, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Values.Text = "Product"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackgroundImage = CType(resources.GetObject("TableLayoutPanel3.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblProduct, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblVersion, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblLicense, 1, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(57, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(411, 80)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 22)
        Me.Label4.TabIndex = 5
        Me.Label4.Values.Text = "License:"
        '
        'lblProduct
        '
        Me.lblProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProduct.Location = New System.Drawing.Point(3, 3)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(64, 20)
        Me.lblProduct.TabIndex = 3
        Me.lblProduct.Values.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Values.Text = "Version:"
        '
        'lblVersion
        '
        Me.lblVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(73, 29)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(335, 20)
        Me.lblVersion.TabIndex = 6
        Me.lblVersion.Values.Text = "2."
        '
        'lblLicense
        '
        Me.lblLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblLicense.Location = New System.Drawing.Point(73, 55)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(335, 22)
        Me.lblLicense.TabIndex = 7
        Me.lblLicense.Values.Text = "7.5.1.30"
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(57, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(411, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Values.Text = "Free license-not for commercial use"
        '
        'TelvanorLinkLabel1
        '
        Me.TelvanorLinkLabel1.Location = New System.Drawing.Point(57, 141)
        Me.TelvanorLinkLabel1.Name = "TelvanorLinkLabel1"
        Me.TelvanorLinkLabel1.Size = New System.Drawing.Size(104, 20)
        Me.TelvanorLinkLabel1.TabIndex = 7
        Me.TelvanorLinkLabel1.Url = "http://www.vendor.example"
        Me.TelvanorLinkLabel1.Values.Text = "www.vendor.example"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 198)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.Text = "About Telvanor Switchboard"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel3 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents lblProduct As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel2 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents btnOk As Krypton.Toolkit.KryptonButton
    Friend WithEvents Label4 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblVersion As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLicense As Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnNewKey As Krypton.Toolkit.KryptonButton
    Friend WithEvents TelvanorLinkLabel1 As Telvanor.Controls.TelvanorLinkLabel

End Class
