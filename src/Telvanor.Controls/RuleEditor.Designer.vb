<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RuleEditor
    Inherits Telvanor.Controls.TelvanorControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RuleEditor))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.TableLayoutPanel2 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label1 = New Krypton.Toolkit.KryptonLabel()
        Me.txtName = New Krypton.Toolkit.KryptonTextBox()
        Me.Label3 = New Krypton.Toolkit.KryptonLabel()
        Me.txtOutputDirectory = New Telvanor.Controls.TextboxFolder()
        Me.txtEmail = New Krypton.Toolkit.KryptonTextBox()
        Me.chkUseOutputDirectory = New Krypton.Toolkit.KryptonCheckBox()
        Me.chkUseEmail = New Krypton.Toolkit.KryptonCheckBox()
        Me.Label4 = New Krypton.Toolkit.KryptonLabel()
        Me.cmbAccess = New Telvanor.Controls.TelvanorComboboxUsers()
        Me.cmbUsers = New Telvanor.Controls.TelvanorComboboxUsers()
        Me.TableLayoutPanel3 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.ConditionEditor1 = New Telvanor.Controls.ConditionEditor()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ConditionEditor1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(445, 380)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackgroundImage = CType(resources.GetObject("TableLayoutPanel2.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtName, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtOutputDirectory, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEmail, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.chkUseOutputDirectory, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.chkUseEmail, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbAccess, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbUsers, 1, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 29)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(445, 143)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Values.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Location = New System.Drawing.Point(145, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(297, 23)
        Me.txtName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 21)
        Me.Label3.TabIndex = 6
        Me.Label3.Values.Text = "Access To"
        '
        'txtOutputDirectory
        '
        Me.txtOutputDirectory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutputDirectory.Location = New System.Drawing.Point(145, 86)
        Me.txtOutputDirectory.MaximumSize = New System.Drawing.Size(0, 22)
        Me.txtOutputDirectory.MinimumSize = New System.Drawing.Size(100, 22)
        Me.txtOutputDirectory.Name = "txtOutputDirectory"
        Me.txtOutputDirectory.Size = New System.Drawing.Size(297, 22)
        Me.txtOutputDirectory.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.Location = New System.Drawing.Point(145, 114)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(297, 23)
        Me.txtEmail.TabIndex = 6
        '
        'chkUseOutputDirectory
        '
        Me.chkUseOutputDirectory.Location = New System.Drawing.Point(3, 86)
        Me.chkUseOutputDirectory.Name = "chkUseOutputDirectory"
        Me.chkUseOutputDirectory.Size = New System.Drawing.Size(136, 20)
        Me.chkUseOutputDirectory.TabIndex = 3
        Me.chkUseOutputDirectory.Values.Text = "Use Output Directory"
        '
        'chkUseEmail
        '
        Me.chkUseEmail.Location = New System.Drawing.Point(3, 114)
        Me.chkUseEmail.Name = "chkUseEmail"
        Me.chkUseEmail.Size = New System.Drawing.Size(81, 20)
        Me.chkUseEmail.TabIndex = 5
        Me.chkUseEmail.Values.Text = "Use Email"
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 21)
        Me.Label4.TabIndex = 15
        Me.Label4.Values.Text = "User Groups"
        '
        'cmbAccess
        '
        Me.cmbAccess.BackColor = System.Drawing.Color.Transparent
        Me.cmbAccess.CheckedNodes = CType(resources.GetObject("cmbAccess.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbAccess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbAccess.DropDownHeight = 100
        Me.cmbAccess.Location = New System.Drawing.Point(145, 32)
        Me.cmbAccess.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbAccess.Name = "cmbAccess"
        Me.cmbAccess.Nodes = CType(resources.GetObject("cmbAccess.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbAccess.SelectedNode = Nothing
        Me.cmbAccess.Size = New System.Drawing.Size(297, 21)
        Me.cmbAccess.TabIndex = 1
        Me.cmbAccess.UseCheckBoxes = True
        '
        'cmbUsers
        '
        Me.cmbUsers.BackColor = System.Drawing.Color.Transparent
        Me.cmbUsers.CheckedNodes = CType(resources.GetObject("cmbUsers.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbUsers.DropDownHeight = 100
        Me.cmbUsers.Location = New System.Drawing.Point(145, 59)
        Me.cmbUsers.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Nodes = CType(resources.GetObject("cmbUsers.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbUsers.SelectedNode = Nothing
        Me.cmbUsers.Size = New System.Drawing.Size(297, 21)
        Me.cmbUsers.TabIndex = 16
        Me.cmbUsers.UseCheckBoxes = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackgroundImage = CType(resources.GetObject("TableLayoutPanel3.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(445, 29)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(411, 23)
        Me.Label2.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.TabIndex = 1
        Me.Label2.Values.Text = "Conditions"
        '
        'ConditionEditor1
        '
        Me.ConditionEditor1.BackColor = System.Drawing.Color.Transparent
        Me.ConditionEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConditionEditor1.IsDirty = False
        Me.ConditionEditor1.Location = New System.Drawing.Point(3, 201)
        Me.ConditionEditor1.Name = "ConditionEditor1"
        Me.ConditionEditor1.Size = New System.Drawing.Size(439, 176)
        Me.ConditionEditor1.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(439, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Values.Text = "Setting"
        '
        'RuleEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "RuleEditor"
        Me.Size = New System.Drawing.Size(445, 380)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents Label1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel3 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtName As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ConditionEditor1 As Telvanor.Controls.ConditionEditor
    Friend WithEvents Label3 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutputDirectory As Telvanor.Controls.TextboxFolder
    Friend WithEvents txtEmail As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkUseOutputDirectory As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkUseEmail As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label4 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbAccess As Telvanor.Controls.TelvanorComboboxUsers
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbUsers As TelvanorComboboxUsers
End Class
