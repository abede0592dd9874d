<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentEditor
  Inherits TelvanorControl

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

  ' NOTE: The following procedure is required by the Component Designer
  ' It can be modified using the Component Designer.  Do not modify it
  ' using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentEditor))
    Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
    Me.TableLayoutPanel2 = New Krypton.Toolkit.KryptonTableLayoutPanel()
    Me.Label5 = New Krypton.Toolkit.KryptonLabel()
    Me.Label1 = New Krypton.Toolkit.KryptonLabel()
    Me.txtName = New Krypton.Toolkit.KryptonTextBox()
    Me.Label4 = New Krypton.Toolkit.KryptonLabel()
    Me.Label3 = New Krypton.Toolkit.KryptonLabel()
    Me.cmbAccess = New TelvanorComboboxUsers()
    Me.txtComment = New Krypton.Toolkit.KryptonTextBox()
    Me.cmbCategory = New TelvanorComboboxCategories()
    Me.TableLayoutPanel3 = New Krypton.Toolkit.KryptonTableLayoutPanel()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Label2 = New Krypton.Toolkit.KryptonLabel()
    Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
    Me.cmbStatus = New TelvanorComboboxStatuses()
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
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(387, 200)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.BackgroundImage = CType(resources.GetObject("TableLayoutPanel2.BackgroundImage"), System.Drawing.Image)
    Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.TableLayoutPanel2.ColumnCount = 2
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 4)
    Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.txtName, 1, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
    Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 2)
    Me.TableLayoutPanel2.Controls.Add(Me.cmbAccess, 1, 2)
    Me.TableLayoutPanel2.Controls.Add(Me.txtComment, 1, 4)
    Me.TableLayoutPanel2.Controls.Add(Me.cmbCategory, 1, 1)
    Me.TableLayoutPanel2.Controls.Add(Me.KryptonLabel1, 0, 3)
    Me.TableLayoutPanel2.Controls.Add(Me.cmbStatus, 1, 3)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 29)
    Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 5
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(387, 171)
    Me.TableLayoutPanel2.TabIndex = 0
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(3, 113)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(64, 20)
    Me.Label5.TabIndex = 10
    Me.Label5.Values.Text = "Komentar"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(3, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(43, 20)
    Me.Label1.TabIndex = 0
    Me.Label1.Values.Text = "qwe"
    '
    'txtName
    '
    Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtName.Location = New System.Drawing.Point(73, 3)
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(311, 23)
    Me.txtName.TabIndex = 0
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(3, 32)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(60, 20)
    Me.Label4.TabIndex = 7
    Me.Label4.Values.Text = "Kategorija"
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(3, 59)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(47, 20)
    Me.Label3.TabIndex = 6
    Me.Label3.Values.Text = "Pristup:"
    '
    'cmbAccess
    '
    Me.cmbAccess.BackColor = System.Drawing.Color.Transparent
    Me.cmbAccess.CheckedNodes = CType(resources.GetObject("cmbAccess.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbAccess.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cmbAccess.DropDownHeight = 100
    Me.cmbAccess.Location = New System.Drawing.Point(73, 59)
    Me.cmbAccess.MaximumSize = New System.Drawing.Size(10000000, 21)
    Me.cmbAccess.Name = "cmbAccess"
    Me.cmbAccess.Nodes = CType(resources.GetObject("cmbAccess.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbAccess.SelectedNode = Nothing
    Me.cmbAccess.Size = New System.Drawing.Size(311, 21)
    Me.cmbAccess.TabIndex = 8
    Me.cmbAccess.UseCheckBoxes = True
    '
    'txtComment
    '
    Me.txtComment.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtComment.Location = New System.Drawing.Point(73, 113)
    Me.txtComment.Multiline = True
    Me.txtComment.Name = "txtComment"
    Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txtComment.Size = New System.Drawing.Size(311, 55)
    Me.txtComment.TabIndex = 9
    '
    'cmbCategory
    '
    Me.cmbCategory.BackColor = System.Drawing.Color.Transparent
    Me.cmbCategory.CheckedNodes = CType(resources.GetObject("cmbCategory.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbCategory.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cmbCategory.DropDownHeight = 100
    Me.cmbCategory.Location = New System.Drawing.Point(73, 32)
    Me.cmbCategory.MaximumSize = New System.Drawing.Size(10000000, 21)
    Me.cmbCategory.Name = "cmbCategory"
    Me.cmbCategory.Nodes = CType(resources.GetObject("cmbCategory.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbCategory.SelectedNode = Nothing
    Me.cmbCategory.ShowNodeAnyCategory = False
    Me.cmbCategory.Size = New System.Drawing.Size(311, 21)
    Me.cmbCategory.TabIndex = 11
    Me.cmbCategory.UseCheckBoxes = False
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
    Me.TableLayoutPanel3.Size = New System.Drawing.Size(387, 29)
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
    Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Label2.Location = New System.Drawing.Point(31, 3)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(353, 23)
    Me.Label2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.Label2.TabIndex = 1
    Me.Label2.Values.Text = "Detaljno"
    '
    'KryptonLabel1
    '
    Me.KryptonLabel1.Location = New System.Drawing.Point(3, 86)
    Me.KryptonLabel1.Name = "KryptonLabel1"
    Me.KryptonLabel1.Size = New System.Drawing.Size(44, 20)
    Me.KryptonLabel1.TabIndex = 12
    Me.KryptonLabel1.Values.Text = "Status"
    '
    'cmbStatus
    '
    Me.cmbStatus.BackColor = System.Drawing.Color.Transparent
    Me.cmbStatus.CheckedNodes = CType(resources.GetObject("cmbStatus.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbStatus.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cmbStatus.DropDownHeight = 100
    Me.cmbStatus.Location = New System.Drawing.Point(73, 86)
    Me.cmbStatus.MaximumSize = New System.Drawing.Size(10000000, 21)
    Me.cmbStatus.Name = "cmbStatus"
    Me.cmbStatus.Nodes = CType(resources.GetObject("cmbStatus.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
    Me.cmbStatus.SelectedNode = Nothing
    Me.cmbStatus.Size = New System.Drawing.Size(311, 21)
    Me.cmbStatus.TabIndex = 13
    Me.cmbStatus.UseCheckBoxes = False
    '
    'DocumentEditor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Name = "DocumentEditor"
    Me.Size = New System.Drawing.Size(387, 200)
    Me.TableLayoutPanel1.ResumeLayout(False)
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
  Friend WithEvents PictureBox1 As PictureBox
  Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents txtName As Krypton.Toolkit.KryptonTextBox
  Friend WithEvents Label3 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents Label4 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents cmbAccess As TelvanorComboboxUsers
  Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents txtComment As Krypton.Toolkit.KryptonTextBox
  Friend WithEvents cmbCategory As TelvanorComboboxCategories
  Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents cmbStatus As TelvanorComboboxStatuses
End Class
