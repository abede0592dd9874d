<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DocumentsEditor
    Inherits TelvanorControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
                ReInitToolStripItems()
                releaseResources()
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentsEditor))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lblCategoryName = New Krypton.Toolkit.KryptonLabel()
        Me.Panel1 = New Krypton.Toolkit.KryptonPanel()
        Me.grdItems = New Krypton.Toolkit.KryptonDataGridView()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.itmRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmAddNewDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmScanNewDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmStatuses = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmOpenSingle = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmEditSingle = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.itmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddNewDocument = New System.Windows.Forms.ToolStripButton()
        Me.btnScanNewDocument = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpenSingle = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnEditSingle = New System.Windows.Forms.ToolStripButton()
        Me.btnEdit = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSign = New System.Windows.Forms.ToolStripButton()
        Me.btnExportSignatureAndDocument = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnMoreSearchSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClearSearch = New System.Windows.Forms.ToolStripButton()
        Me.txtSearchString = New System.Windows.Forms.ToolStripTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuContext.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(527, 417)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackgroundImage = CType(resources.GetObject("TableLayoutPanel6.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblCategoryName, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(527, 29)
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
        'lblCategoryName
        '
        Me.lblCategoryName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCategoryName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCategoryName.Location = New System.Drawing.Point(31, 3)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(493, 23)
        Me.lblCategoryName.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCategoryName.TabIndex = 1
        Me.lblCategoryName.Values.Text = "KryptonLabel1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grdItems)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(527, 388)
        Me.Panel1.TabIndex = 8
        '
        'grdItems
        '
        Me.grdItems.AllowUserToAddRows = False
        Me.grdItems.AllowUserToDeleteRows = False
        Me.grdItems.AllowUserToResizeRows = False
        Me.grdItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdItems.ContextMenuStrip = Me.mnuContext
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.MultiSelect = False
        Me.grdItems.Name = "grdItems"
        Me.grdItems.RowHeadersVisible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdItems.Size = New System.Drawing.Size(527, 363)
        Me.grdItems.TabIndex = 2
        Me.grdItems.AutoGenerateColumns = False
        '
        'mnuContext
        '
        Me.mnuContext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmRefresh, Me.ToolStripSeparator5, Me.itmAddNewDocument, Me.itmScanNewDocument, Me.ToolStripSeparator6, Me.itmStatuses, Me.ToolStripSeparator8, Me.itmOpenSingle, Me.itmOpen, Me.itmEditSingle, Me.itmEdit, Me.ToolStripSeparator7, Me.itmDelete})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.Size = New System.Drawing.Size(183, 226)
        '
        'itmRefresh
        '
        Me.itmRefresh.Image = CType(resources.GetObject("itmRefresh.Image"), System.Drawing.Image)
        Me.itmRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmRefresh.Name = "itmRefresh"
        Me.itmRefresh.Size = New System.Drawing.Size(182, 22)
        Me.itmRefresh.Text = "Refresh"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(179, 6)
        '
        'itmAddNewDocument
        '
        Me.itmAddNewDocument.Image = CType(resources.GetObject("itmAddNewDocument.Image"), System.Drawing.Image)
        Me.itmAddNewDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmAddNewDocument.Name = "itmAddNewDocument"
        Me.itmAddNewDocument.Size = New System.Drawing.Size(182, 22)
        Me.itmAddNewDocument.Text = "Add new Document(s)"
        '
        'itmScanNewDocument
        '
        Me.itmScanNewDocument.Image = CType(resources.GetObject("itmScanNewDocument.Image"), System.Drawing.Image)
        Me.itmScanNewDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmScanNewDocument.Name = "itmScanNewDocument"
        Me.itmScanNewDocument.Size = New System.Drawing.Size(182, 22)
        Me.itmScanNewDocument.Text = "Scan new Document"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(179, 6)
        '
        'itmStatuses
        '
        Me.itmStatuses.Image = CType(My.Resources.Resources.arrow_right, System.Drawing.Image)
        Me.itmStatuses.Name = "itmStatuses"
        Me.itmStatuses.Size = New System.Drawing.Size(182, 22)
        Me.itmStatuses.Text = "Statuses"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(179, 6)
        '
        'itmOpenSingle
        '
        Me.itmOpenSingle.Image = CType(resources.GetObject("itmOpenSingle.Image"), System.Drawing.Image)
        Me.itmOpenSingle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmOpenSingle.Name = "itmOpenSingle"
        Me.itmOpenSingle.Size = New System.Drawing.Size(182, 22)
        Me.itmOpenSingle.Text = "Open"
        Me.itmOpenSingle.Visible = False
        '
        'itmOpen
        '
        Me.itmOpen.Image = CType(resources.GetObject("itmOpen.Image"), System.Drawing.Image)
        Me.itmOpen.Name = "itmOpen"
        Me.itmOpen.Size = New System.Drawing.Size(182, 22)
        Me.itmOpen.Text = "Open"
        '
        'itmEditSingle
        '
        Me.itmEditSingle.Image = CType(resources.GetObject("itmEditSingle.Image"), System.Drawing.Image)
        Me.itmEditSingle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmEditSingle.Name = "itmEditSingle"
        Me.itmEditSingle.Size = New System.Drawing.Size(182, 22)
        Me.itmEditSingle.Text = "Edit"
        '
        'itmEdit
        '
        Me.itmEdit.Image = CType(resources.GetObject("itmEdit.Image"), System.Drawing.Image)
        Me.itmEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmEdit.Name = "itmEdit"
        Me.itmEdit.Size = New System.Drawing.Size(182, 22)
        Me.itmEdit.Text = "Edit"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(179, 6)
        '
        'itmDelete
        '
        Me.itmDelete.Image = CType(resources.GetObject("itmDelete.Image"), System.Drawing.Image)
        Me.itmDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.itmDelete.Name = "itmDelete"
        Me.itmDelete.Size = New System.Drawing.Size(182, 22)
        Me.itmDelete.Text = "Delete"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.ToolStripSeparator2, Me.btnAddNewDocument, Me.btnScanNewDocument, Me.ToolStripSeparator3, Me.btnOpenSingle, Me.btnOpen, Me.btnEditSingle, Me.btnEdit, Me.ToolStripSeparator1, Me.btnSign, Me.btnExportSignatureAndDocument, Me.ToolStripSeparator9, Me.btnDelete, Me.btnMoreSearchSettings, Me.ToolStripSeparator4, Me.btnClearSearch, Me.txtSearchString})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(527, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Refresh"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAddNewDocument
        '
        Me.btnAddNewDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddNewDocument.Image = CType(resources.GetObject("btnAddNewDocument.Image"), System.Drawing.Image)
        Me.btnAddNewDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddNewDocument.Name = "btnAddNewDocument"
        Me.btnAddNewDocument.Size = New System.Drawing.Size(23, 22)
        Me.btnAddNewDocument.Text = "Add new Document(s)"
        '
        'btnScanNewDocument
        '
        Me.btnScanNewDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnScanNewDocument.Image = CType(resources.GetObject("btnScanNewDocument.Image"), System.Drawing.Image)
        Me.btnScanNewDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnScanNewDocument.Name = "btnScanNewDocument"
        Me.btnScanNewDocument.Size = New System.Drawing.Size(23, 22)
        Me.btnScanNewDocument.Text = "Scan new Document"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpenSingle
        '
        Me.btnOpenSingle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpenSingle.Image = CType(resources.GetObject("btnOpenSingle.Image"), System.Drawing.Image)
        Me.btnOpenSingle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpenSingle.Name = "btnOpenSingle"
        Me.btnOpenSingle.Size = New System.Drawing.Size(23, 22)
        Me.btnOpenSingle.Text = "Open"
        Me.btnOpenSingle.Visible = False
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(32, 22)
        Me.btnOpen.Text = "Open"
        '
        'btnEditSingle
        '
        Me.btnEditSingle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditSingle.Image = CType(resources.GetObject("btnEditSingle.Image"), System.Drawing.Image)
        Me.btnEditSingle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditSingle.Name = "btnEditSingle"
        Me.btnEditSingle.Size = New System.Drawing.Size(23, 22)
        Me.btnEditSingle.Text = "Edit"
        Me.btnEditSingle.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 22)
        Me.btnEdit.Text = "Edit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSign
        '
        Me.btnSign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSign.Image = CType(resources.GetObject("btnSign.Image"), System.Drawing.Image)
        Me.btnSign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(23, 22)
        Me.btnSign.Text = "Sign"
        '
        'btnExportSignatureAndDocument
        '
        Me.btnExportSignatureAndDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportSignatureAndDocument.Image = CType(resources.GetObject("btnExportSignatureAndDocument.Image"), System.Drawing.Image)
        Me.btnExportSignatureAndDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportSignatureAndDocument.Name = "btnExportSignatureAndDocument"
        Me.btnExportSignatureAndDocument.Size = New System.Drawing.Size(23, 22)
        Me.btnExportSignatureAndDocument.Text = "Export Signature"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Delete"
        '
        'btnMoreSearchSettings
        '
        Me.btnMoreSearchSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnMoreSearchSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnMoreSearchSettings.Image = CType(resources.GetObject("btnMoreSearchSettings.Image"), System.Drawing.Image)
        Me.btnMoreSearchSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMoreSearchSettings.Name = "btnMoreSearchSettings"
        Me.btnMoreSearchSettings.Size = New System.Drawing.Size(23, 22)
        Me.btnMoreSearchSettings.Text = "Status"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnClearSearch
        '
        Me.btnClearSearch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClearSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClearSearch.Image = CType(resources.GetObject("btnClearSearch.Image"), System.Drawing.Image)
        Me.btnClearSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearSearch.Name = "btnClearSearch"
        Me.btnClearSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnClearSearch.Text = "Clear Search"
        '
        'txtSearchString
        '
        Me.txtSearchString.AcceptsReturn = True
        Me.txtSearchString.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtSearchString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.Size = New System.Drawing.Size(100, 25)
        Me.txtSearchString.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Search-16x16.png")
        '
        'DocumentsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "DocumentsEditor"
        Me.Size = New System.Drawing.Size(527, 417)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuContext.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCategoryName As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel1 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents grdItems As Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents btnOpen As ToolStripSplitButton
    Friend WithEvents btnEdit As ToolStripSplitButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnClearSearch As ToolStripButton
    Friend WithEvents btnMoreSearchSettings As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents txtSearchString As ToolStripTextBox
    Friend WithEvents btnOpenSingle As ToolStripButton
    Friend WithEvents btnEditSingle As ToolStripButton
    Friend WithEvents btnScanNewDocument As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btnAddNewDocument As ToolStripButton
    Friend WithEvents mnuContext As ContextMenuStrip
    Friend WithEvents itmRefresh As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents itmAddNewDocument As ToolStripMenuItem
    Friend WithEvents itmScanNewDocument As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents itmOpenSingle As ToolStripMenuItem
    Friend WithEvents itmOpen As ToolStripMenuItem
    Friend WithEvents itmEditSingle As ToolStripMenuItem
    Friend WithEvents itmEdit As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents itmDelete As ToolStripMenuItem
    Friend WithEvents itmStatuses As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btnSign As ToolStripButton
    Friend WithEvents btnExportSignatureAndDocument As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
End Class
