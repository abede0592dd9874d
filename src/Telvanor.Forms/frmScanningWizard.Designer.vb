<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanningWizard
    Inherits TelvanorForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanningWizard))
        Me.pnlScanning = New Krypton.Toolkit.KryptonPanel()
        Me.TableLayoutPanel5 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.picPage = New System.Windows.Forms.PictureBox()
        Me.lblStatus = New Krypton.Toolkit.KryptonLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnPreviousPage = New System.Windows.Forms.ToolStripButton()
        Me.btnNextPage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRotateLeft = New System.Windows.Forms.ToolStripButton()
        Me.btnRotateRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnScan = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel3 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label1 = New Krypton.Toolkit.KryptonLabel()
        Me.cmbSources = New Krypton.Toolkit.KryptonComboBox()
        Me.chkSetAsDefault = New Krypton.Toolkit.KryptonCheckBox()
        Me.TableLayoutPanel4 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.radUseSystemUI = New Krypton.Toolkit.KryptonRadioButton()
        Me.radUseCustomUI = New Krypton.Toolkit.KryptonRadioButton()
        Me.Panel2 = New Krypton.Toolkit.KryptonPanel()
        Me.TableLayoutPanel2 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.btnSave = New Krypton.Toolkit.KryptonButton()
        Me.btnFinish = New Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblCaption = New Krypton.Toolkit.KryptonWrapLabel()
        Me.pnlSaving = New Krypton.Toolkit.KryptonPanel()
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.Label2 = New Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New Krypton.Toolkit.KryptonLabel()
        Me.txtName = New Krypton.Toolkit.KryptonTextBox()
        Me.cmbCategories = New Telvanor.Controls.TelvanorComboboxCategories()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.cmbLanguages = New Telvanor.Controls.TelvanorComboboxLanguages()
        CType(Me.pnlScanning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScanning.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.cmbSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSaving, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSaving.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlScanning
        '
        Me.pnlScanning.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScanning.Controls.Add(Me.TableLayoutPanel5)
        Me.pnlScanning.Controls.Add(Me.TableLayoutPanel3)
        Me.pnlScanning.Location = New System.Drawing.Point(3, 52)
        Me.pnlScanning.Name = "pnlScanning"
        Me.pnlScanning.Size = New System.Drawing.Size(639, 383)
        Me.pnlScanning.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackgroundImage = CType(resources.GetObject("TableLayoutPanel5.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.picPage, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblStatus, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 79)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(639, 304)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'picPage
        '
        Me.picPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPage.Location = New System.Drawing.Point(3, 28)
        Me.picPage.Name = "picPage"
        Me.picPage.Size = New System.Drawing.Size(633, 247)
        Me.picPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPage.TabIndex = 1
        Me.picPage.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(3, 281)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(52, 20)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Values.Text = "Status"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPreviousPage, Me.btnNextPage, Me.ToolStripSeparator1, Me.btnDelete, Me.ToolStripSeparator2, Me.btnRotateLeft, Me.btnRotateRight, Me.ToolStripSeparator3, Me.btnScan})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(639, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnPreviousPage
        '
        Me.btnPreviousPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPreviousPage.Image = CType(resources.GetObject("btnPreviousPage.Image"), System.Drawing.Image)
        Me.btnPreviousPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPreviousPage.Name = "btnPreviousPage"
        Me.btnPreviousPage.Size = New System.Drawing.Size(23, 22)
        Me.btnPreviousPage.Text = "ToolStripButton1"
        '
        'btnNextPage
        '
        Me.btnNextPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNextPage.Image = CType(resources.GetObject("btnNextPage.Image"), System.Drawing.Image)
        Me.btnNextPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(23, 22)
        Me.btnNextPage.Text = "ToolStripButton2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "ToolStripButton3"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnRotateLeft
        '
        Me.btnRotateLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRotateLeft.Image = CType(resources.GetObject("btnRotateLeft.Image"), System.Drawing.Image)
        Me.btnRotateLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRotateLeft.Name = "btnRotateLeft"
        Me.btnRotateLeft.Size = New System.Drawing.Size(23, 22)
        Me.btnRotateLeft.Text = "ToolStripButton4"
        '
        'btnRotateRight
        '
        Me.btnRotateRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRotateRight.Image = CType(resources.GetObject("btnRotateRight.Image"), System.Drawing.Image)
        Me.btnRotateRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRotateRight.Name = "btnRotateRight"
        Me.btnRotateRight.Size = New System.Drawing.Size(23, 22)
        Me.btnRotateRight.Text = "ToolStripButton5"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnScan
        '
        Me.btnScan.Image = CType(resources.GetObject("btnScan.Image"), System.Drawing.Image)
        Me.btnScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(52, 22)
        Me.btnScan.Text = "Scan"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackgroundImage = CType(resources.GetObject("TableLayoutPanel3.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbSources, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkSetAsDefault, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 1, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(639, 79)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Values.Text = "Quelle:"
        '
        'cmbSources
        '
        Me.cmbSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSources.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbSources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSources.DropDownWidth = 477
        Me.cmbSources.FormattingEnabled = True
        Me.cmbSources.IntegralHeight = False
        Me.cmbSources.Location = New System.Drawing.Point(57, 3)
        Me.cmbSources.Name = "cmbSources"
        Me.cmbSources.Size = New System.Drawing.Size(579, 21)
        Me.cmbSources.TabIndex = 1
        '
        'chkSetAsDefault
        '
        Me.chkSetAsDefault.Location = New System.Drawing.Point(57, 30)
        Me.chkSetAsDefault.Name = "chkSetAsDefault"
        Me.chkSetAsDefault.Size = New System.Drawing.Size(97, 20)
        Me.chkSetAsDefault.TabIndex = 2
        Me.chkSetAsDefault.Values.Text = "Als Standard"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackgroundImage = CType(resources.GetObject("TableLayoutPanel4.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.radUseSystemUI, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.radUseCustomUI, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(57, 56)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(579, 20)
        Me.TableLayoutPanel4.TabIndex = 3
        '
        'radUseSystemUI
        '
        Me.radUseSystemUI.Checked = True
        Me.radUseSystemUI.Location = New System.Drawing.Point(3, 3)
        Me.radUseSystemUI.Name = "radUseSystemUI"
        Me.radUseSystemUI.Size = New System.Drawing.Size(164, 14)
        Me.radUseSystemUI.TabIndex = 0
        Me.radUseSystemUI.Values.Text = "Diese Benutzeroberfläche verwenden"
        '
        'radUseCustomUI
        '
        Me.radUseCustomUI.Location = New System.Drawing.Point(173, 3)
        Me.radUseCustomUI.Name = "radUseCustomUI"
        Me.radUseCustomUI.Size = New System.Drawing.Size(142, 14)
        Me.radUseCustomUI.TabIndex = 1
        Me.radUseCustomUI.Values.Text = "Standart Benutzeroberfläche"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Controls.Add(Me.picIcon)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Controls.Add(Me.pnlScanning)
        Me.Panel2.Controls.Add(Me.pnlSaving)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(650, 471)
        Me.Panel2.TabIndex = 4
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackgroundImage = CType(resources.GetObject("TableLayoutPanel2.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.btnSave, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnFinish, 3, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 441)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(650, 30)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(491, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Tag = "ScanningWizard"
        Me.btnSave.Values.Text = "Speichern"
        '
        'btnFinish
        '
        Me.btnFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFinish.Location = New System.Drawing.Point(572, 3)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 1
        Me.btnFinish.Values.Text = "Schliessen"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(9, 9)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 2
        Me.picIcon.TabStop = False
        '
        'lblCaption
        '
        Me.lblCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaption.AutoSize = False
        Me.lblCaption.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblCaption.ForeColor = System.Drawing.Color.FromArgb(30, 57, 91)
        Me.lblCaption.LabelStyle = Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblCaption.Location = New System.Drawing.Point(47, 8)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(592, 41)
        Me.lblCaption.Text = "Scannen Sie die Seiten des Dokuments ein."
        '
        'pnlSaving
        '
        Me.pnlSaving.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSaving.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlSaving.Location = New System.Drawing.Point(3, 52)
        Me.pnlSaving.Name = "pnlSaving"
        Me.pnlSaving.Size = New System.Drawing.Size(639, 383)
        Me.pnlSaving.TabIndex = 8
        Me.pnlSaving.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbCategories, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLabel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbLanguages, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(639, 383)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Values.Text = "Kategorie:"
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Values.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Location = New System.Drawing.Point(78, 30)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(558, 23)
        Me.txtName.TabIndex = 3
        '
        'cmbCategories
        '
        Me.cmbCategories.BackColor = System.Drawing.Color.Transparent
        Me.cmbCategories.CheckedNodes = CType(resources.GetObject("cmbCategories.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCategories.DropDownHeight = 100
        Me.cmbCategories.Location = New System.Drawing.Point(78, 3)
        Me.cmbCategories.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.Nodes = CType(resources.GetObject("cmbCategories.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbCategories.SelectedNode = Nothing
        Me.cmbCategories.ShowNodeAnyCategory = False
        Me.cmbCategories.Size = New System.Drawing.Size(558, 21)
        Me.cmbCategories.TabIndex = 4
        Me.cmbCategories.UseCheckBoxes = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 59)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel1.TabIndex = 5
        Me.KryptonLabel1.Values.Text = "Sprache:"
        '
        'cmbLanguages
        '
        Me.cmbLanguages.BackColor = System.Drawing.Color.Transparent
        Me.cmbLanguages.CheckedNodes = CType(resources.GetObject("cmbLanguages.CheckedNodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbLanguages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLanguages.DropDownHeight = 100
        Me.cmbLanguages.Location = New System.Drawing.Point(78, 59)
        Me.cmbLanguages.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.cmbLanguages.Name = "cmbLanguages"
        Me.cmbLanguages.Nodes = CType(resources.GetObject("cmbLanguages.Nodes"), System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
        Me.cmbLanguages.SelectedNode = Nothing
        Me.cmbLanguages.Size = New System.Drawing.Size(558, 21)
        Me.cmbLanguages.TabIndex = 6
        Me.cmbLanguages.UseCheckBoxes = True
        '
        'frmScanningWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 471)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(364, 137)
        Me.Name = "frmScanningWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TELVANOR - Scannerassistent"
        CType(Me.pnlScanning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScanning.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.cmbSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSaving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSaving.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlScanning As Krypton.Toolkit.KryptonPanel
    Friend WithEvents TableLayoutPanel3 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents Label1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSources As Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkSetAsDefault As Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TableLayoutPanel4 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents radUseSystemUI As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents radUseCustomUI As Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents TableLayoutPanel5 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents picPage As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnPreviousPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNextPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblCaption As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnRotateLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRotateRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel2 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents btnSave As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFinish As Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents Label2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtName As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbCategories As Telvanor.Controls.TelvanorComboboxCategories
    Friend WithEvents pnlSaving As Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbLanguages As Telvanor.Controls.TelvanorComboboxLanguages
End Class
