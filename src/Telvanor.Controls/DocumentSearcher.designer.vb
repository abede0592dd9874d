<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentSearcher
    Inherits TelvanorControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentSearcher))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.TableLayoutPanel4 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel
        Me.txtSearchString = New Krypton.Toolkit.KryptonTextBox
        Me.Label1 = New Krypton.Toolkit.KryptonLabel
        Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.dtpEditedFrom = New Krypton.Toolkit.KryptonDateTimePicker
        Me.dtpEditedTo = New Krypton.Toolkit.KryptonDateTimePicker
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New Krypton.Toolkit.KryptonLabel
        Me.Label4 = New Krypton.Toolkit.KryptonLabel
        Me.Label6 = New Krypton.Toolkit.KryptonLabel
        Me.Label5 = New Krypton.Toolkit.KryptonLabel
        Me.Label7 = New Krypton.Toolkit.KryptonLabel
        Me.cmbSource = New Telvanor.Controls.TelvanorComboboxSource
        Me.cmbExtension = New Telvanor.Controls.TelvanorComboboxExtensions
        Me.cmbCategory = New Telvanor.Controls.TelvanorComboboxCategories
        Me.TableLayoutPanel5 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.dtpCreatedFrom = New Krypton.Toolkit.KryptonDateTimePicker
        Me.dtpCreatedTo = New Krypton.Toolkit.KryptonDateTimePicker
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel7 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.btnFind = New Krypton.Toolkit.KryptonButton
        Me.cmbStatus = New Telvanor.Controls.TelvanorComboboxStatuses
        Me.TableLayoutPanel3 = New Krypton.Toolkit.KryptonTableLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New Krypton.Toolkit.KryptonLabel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel7.SuspendLayout()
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
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(405, 253)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackgroundImage = CType(resources.GetObject("TableLayoutPanel4.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.KryptonLabel1, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.txtSearchString, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel6, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label6, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbSource, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbExtension, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbCategory, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel7, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbStatus, 1, 6)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 29)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 8
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(405, 224)
        Me.TableLayoutPanel4.TabIndex = 3
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 165)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(44, 20)
        Me.KryptonLabel1.TabIndex = 16
        Me.KryptonLabel1.Values.Text = "Status"
        '
        'txtSearchString
        '
        Me.txtSearchString.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchString.Location = New System.Drawing.Point(112, 3)
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.Size = New System.Drawing.Size(290, 23)
        Me.txtSearchString.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Values.Text = "Search items:"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackgroundImage = CType(resources.GetObject("TableLayoutPanel6.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.dtpEditedFrom, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.dtpEditedTo, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.PictureBox3, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(109, 82)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(296, 26)
        Me.TableLayoutPanel6.TabIndex = 10
        '
        'dtpEditedFrom
        '
        Me.dtpEditedFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpEditedFrom.Location = New System.Drawing.Point(3, 3)
        Me.dtpEditedFrom.Name = "dtpEditedFrom"
        Me.dtpEditedFrom.Size = New System.Drawing.Size(131, 21)
        Me.dtpEditedFrom.TabIndex = 0
        '
        'dtpEditedTo
        '
        Me.dtpEditedTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpEditedTo.Location = New System.Drawing.Point(162, 3)
        Me.dtpEditedTo.Name = "dtpEditedTo"
        Me.dtpEditedTo.Size = New System.Drawing.Size(131, 21)
        Me.dtpEditedTo.TabIndex = 1
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(140, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Values.Text = "Source"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Values.Text = "Created (range)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Values.Text = "Edited"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Values.Text = "Extension"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 20)
        Me.Label7.TabIndex = 5
        Me.Label7.Values.Text = "Category"
        '
        'cmbSource
        '
        Me.cmbSource.BackColor = System.Drawing.Color.Transparent
        Me.cmbSource.CheckedNodes = CType(resources.GetObject("cmbSource.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSource.DropDownHeight = 100
        Me.cmbSource.Location = New System.Drawing.Point(112, 32)
        Me.cmbSource.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbSource.Name = "cmbSource"
        Me.cmbSource.Nodes = CType(resources.GetObject("cmbSource.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbSource.SelectedNode = Nothing
        Me.cmbSource.ShowNodeAnySource = False
        Me.cmbSource.Size = New System.Drawing.Size(290, 21)
        Me.cmbSource.TabIndex = 0
        Me.cmbSource.UseCheckBoxes = False
        '
        'cmbExtension
        '
        Me.cmbExtension.BackColor = System.Drawing.Color.Transparent
        Me.cmbExtension.CheckedNodes = CType(resources.GetObject("cmbExtension.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbExtension.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbExtension.DropDownHeight = 200
        Me.cmbExtension.Location = New System.Drawing.Point(112, 111)
        Me.cmbExtension.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbExtension.Name = "cmbExtension"
        Me.cmbExtension.Nodes = CType(resources.GetObject("cmbExtension.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbExtension.SelectedNode = Nothing
        Me.cmbExtension.ShowNodeAnyExtension = False
        Me.cmbExtension.Size = New System.Drawing.Size(290, 21)
        Me.cmbExtension.TabIndex = 1
        Me.cmbExtension.UseCheckBoxes = False
        '
        'cmbCategory
        '
        Me.cmbCategory.BackColor = System.Drawing.Color.Transparent
        Me.cmbCategory.CheckedNodes = CType(resources.GetObject("cmbCategory.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCategory.DropDownHeight = 100
        Me.cmbCategory.Location = New System.Drawing.Point(112, 138)
        Me.cmbCategory.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Nodes = CType(resources.GetObject("cmbCategory.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbCategory.SelectedNode = Nothing
        Me.cmbCategory.ShowNodeAnyCategory = False
        Me.cmbCategory.Size = New System.Drawing.Size(290, 21)
        Me.cmbCategory.TabIndex = 2
        Me.cmbCategory.UseCheckBoxes = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackgroundImage = CType(resources.GetObject("TableLayoutPanel5.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.dtpCreatedFrom, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.dtpCreatedTo, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.PictureBox2, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(109, 56)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(296, 26)
        Me.TableLayoutPanel5.TabIndex = 9
        '
        'dtpCreatedFrom
        '
        Me.dtpCreatedFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpCreatedFrom.Location = New System.Drawing.Point(3, 3)
        Me.dtpCreatedFrom.Name = "dtpCreatedFrom"
        Me.dtpCreatedFrom.Size = New System.Drawing.Size(131, 21)
        Me.dtpCreatedFrom.TabIndex = 0
        '
        'dtpCreatedTo
        '
        Me.dtpCreatedTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpCreatedTo.Location = New System.Drawing.Point(162, 3)
        Me.dtpCreatedTo.Name = "dtpCreatedTo"
        Me.dtpCreatedTo.Size = New System.Drawing.Size(131, 21)
        Me.dtpCreatedTo.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(140, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 21)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackgroundImage = CType(resources.GetObject("TableLayoutPanel7.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.Controls.Add(Me.btnFind, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(112, 192)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(290, 29)
        Me.TableLayoutPanel7.TabIndex = 11
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(212, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 0
        Me.btnFind.Values.Text = "Find"
        '
        'cmbStatus
        '
        Me.cmbStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbStatus.CheckedNodes = CType(resources.GetObject("cmbStatus.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStatus.DropDownHeight = 100
        Me.cmbStatus.Location = New System.Drawing.Point(112, 165)
        Me.cmbStatus.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Nodes = CType(resources.GetObject("cmbStatus.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbStatus.SelectedNode = Nothing
        Me.cmbStatus.ShowNodeAnyCategory = False
        Me.cmbStatus.Size = New System.Drawing.Size(290, 21)
        Me.cmbStatus.TabIndex = 15
        Me.cmbStatus.UseCheckBoxes = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackgroundImage = CType(resources.GetObject("TableLayoutPanel3.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(405, 29)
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
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(371, 23)
        Me.Label2.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.TabIndex = 1
        Me.Label2.Values.Text = "Search"
        '
        'DocumentSearcher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "DocumentSearcher"
        Me.Size = New System.Drawing.Size(405, 253)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableLayoutPanel4 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents dtpEditedFrom As Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents dtpEditedTo As Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label3 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label4 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label6 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label7 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSource As Telvanor.Controls.TelvanorComboboxSource
    Friend WithEvents cmbExtension As Telvanor.Controls.TelvanorComboboxExtensions
    Friend WithEvents cmbCategory As Telvanor.Controls.TelvanorComboboxCategories
    Friend WithEvents TableLayoutPanel5 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents dtpCreatedFrom As Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents dtpCreatedTo As Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents Label1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSearchString As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TableLayoutPanel7 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents btnFind As Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbStatus As Telvanor.Controls.TelvanorComboboxStatuses
End Class
