<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LogViewer
	Inherits Telvanor.Controls.TelvanorControl

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogViewer))
		Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
		Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.Label5 = New Krypton.Toolkit.KryptonLabel()
		Me.Panel1 = New Krypton.Toolkit.KryptonPanel()
		Me.SplitContainer1 = New Krypton.Toolkit.KryptonSplitContainer()
		Me.grdItems = New Krypton.Toolkit.KryptonDataGridView()
		Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.itmRefresh = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.itmInfo = New System.Windows.Forms.ToolStripMenuItem()
		Me.itmDebug = New System.Windows.Forms.ToolStripMenuItem()
		Me.itmCritical = New System.Windows.Forms.ToolStripMenuItem()
		Me.txtMessage = New Krypton.Toolkit.KryptonTextBox()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
		Me.cmbUsers = New System.Windows.Forms.ToolStripComboBox()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
		Me.btnDateSpan = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnInfo = New System.Windows.Forms.ToolStripButton()
		Me.btnDebug = New System.Windows.Forms.ToolStripButton()
		Me.btnCritical = New System.Windows.Forms.ToolStripButton()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.TableLayoutPanel6.SuspendLayout()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel1.SuspendLayout()
		CType(Me.SplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.mnuContext.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'TableLayoutPanel1
		'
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
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(611, 417)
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
		Me.TableLayoutPanel6.Controls.Add(Me.Label5, 1, 0)
		Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
		Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
		Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
		Me.TableLayoutPanel6.RowCount = 1
		Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel6.Size = New System.Drawing.Size(611, 29)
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
		Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label5.Location = New System.Drawing.Point(31, 3)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(577, 23)
		Me.Label5.StateCommon.ShortText.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Label5.TabIndex = 1
		Me.Label5.Values.Text = "KryptonLabel2"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.SplitContainer1)
		Me.Panel1.Controls.Add(Me.ToolStrip1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 29)
		Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(611, 388)
		Me.Panel1.TabIndex = 8
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
		Me.SplitContainer1.Name = "SplitContainer1"
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.grdItems)
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtMessage)
		Me.SplitContainer1.Size = New System.Drawing.Size(611, 363)
		Me.SplitContainer1.SplitterDistance = 399
		Me.SplitContainer1.TabIndex = 8
		'
		'grdItems
		'
		Me.grdItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.grdItems.AllowUserToResizeRows = False
		Me.grdItems.AllowUserToAddRows = False
		Me.grdItems.AllowUserToDeleteRows = False
		Me.grdItems.ContextMenuStrip = Me.mnuContext
		Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdItems.Location = New System.Drawing.Point(0, 0)
		Me.grdItems.MultiSelect = False
		Me.grdItems.Name = "grdItems"
		Me.grdItems.RowHeadersVisible = False
		Me.grdItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdItems.Size = New System.Drawing.Size(399, 363)
		Me.grdItems.TabIndex = 1
		Me.grdItems.AutoGenerateColumns = False
		'
		'mnuContext
		'
		Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmRefresh, Me.ToolStripSeparator5, Me.itmInfo, Me.itmDebug, Me.itmCritical})
		Me.mnuContext.Name = "mnuContext"
		Me.mnuContext.Size = New System.Drawing.Size(114, 98)
		'
		'itmRefresh
		'
		Me.itmRefresh.Image = CType(resources.GetObject("itmRefresh.Image"), System.Drawing.Image)
		Me.itmRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.itmRefresh.Name = "itmRefresh"
		Me.itmRefresh.Size = New System.Drawing.Size(113, 22)
		Me.itmRefresh.Text = "Aktualisieren"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(110, 6)
		'
		'itmInfo
		'
		Me.itmInfo.Checked = True
		Me.itmInfo.CheckState = System.Windows.Forms.CheckState.Checked
		Me.itmInfo.Image = CType(resources.GetObject("itmInfo.Image"), System.Drawing.Image)
		Me.itmInfo.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.itmInfo.Name = "itmInfo"
		Me.itmInfo.Size = New System.Drawing.Size(113, 22)
		Me.itmInfo.Text = "Hinweise"
		'
		'itmDebug
		'
		Me.itmDebug.Checked = True
		Me.itmDebug.CheckState = System.Windows.Forms.CheckState.Checked
		Me.itmDebug.Image = CType(resources.GetObject("itmDebug.Image"), System.Drawing.Image)
		Me.itmDebug.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.itmDebug.Name = "itmDebug"
		Me.itmDebug.Size = New System.Drawing.Size(113, 22)
		Me.itmDebug.Text = "Debugdaten"
		'
		'itmCritical
		'
		Me.itmCritical.Checked = True
		Me.itmCritical.CheckState = System.Windows.Forms.CheckState.Checked
		Me.itmCritical.Image = CType(resources.GetObject("itmCritical.Image"), System.Drawing.Image)
		Me.itmCritical.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.itmCritical.Name = "itmCritical"
		Me.itmCritical.Size = New System.Drawing.Size(113, 22)
		Me.itmCritical.Text = "Kritisch"
		'
		'txtMessage
		'
		Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtMessage.Location = New System.Drawing.Point(0, 0)
		Me.txtMessage.Multiline = True
		Me.txtMessage.Name = "txtMessage"
		Me.txtMessage.ReadOnly = True
		Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.txtMessage.Size = New System.Drawing.Size(207, 363)
		Me.txtMessage.TabIndex = 2
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
		Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.cmbUsers, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.btnDateSpan, Me.ToolStripSeparator2, Me.btnInfo, Me.btnDebug, Me.btnCritical})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(611, 25)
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
		Me.btnRefresh.Text = "Aktualisieren"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
		'
		'ToolStripLabel1
		'
		Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
		Me.ToolStripLabel1.Name = "ToolStripLabel1"
		Me.ToolStripLabel1.Size = New System.Drawing.Size(49, 22)
		Me.ToolStripLabel1.Text = "Anzeige für:"
		'
		'cmbUsers
		'
		Me.cmbUsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUsers.Name = "cmbUsers"
		Me.cmbUsers.Size = New System.Drawing.Size(121, 25)
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'ToolStripLabel2
		'
		Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
		Me.ToolStripLabel2.Name = "ToolStripLabel2"
		Me.ToolStripLabel2.Size = New System.Drawing.Size(83, 22)
		Me.ToolStripLabel2.Text = "ToolStripLabel2"
		'
		'btnDateSpan
		'
		Me.btnDateSpan.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnDateSpan.Name = "btnDateSpan"
		Me.btnDateSpan.Size = New System.Drawing.Size(69, 22)
		Me.btnDateSpan.Text = "Hinweise"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'btnInfo
		'
		Me.btnInfo.Checked = True
		Me.btnInfo.CheckOnClick = True
		Me.btnInfo.CheckState = System.Windows.Forms.CheckState.Checked
		Me.btnInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnInfo.Image = CType(resources.GetObject("btnInfo.Image"), System.Drawing.Image)
		Me.btnInfo.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnInfo.Name = "btnInfo"
		Me.btnInfo.Size = New System.Drawing.Size(23, 22)
		Me.btnInfo.Text = "Hinweise"
		'
		'btnDebug
		'
		Me.btnDebug.Checked = True
		Me.btnDebug.CheckOnClick = True
		Me.btnDebug.CheckState = System.Windows.Forms.CheckState.Checked
		Me.btnDebug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnDebug.Image = CType(resources.GetObject("btnDebug.Image"), System.Drawing.Image)
		Me.btnDebug.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnDebug.Name = "btnDebug"
		Me.btnDebug.Size = New System.Drawing.Size(23, 22)
		Me.btnDebug.Text = "Debugdaten"
		'
		'btnCritical
		'
		Me.btnCritical.Checked = True
		Me.btnCritical.CheckOnClick = True
		Me.btnCritical.CheckState = System.Windows.Forms.CheckState.Checked
		Me.btnCritical.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnCritical.Image = CType(resources.GetObject("btnCritical.Image"), System.Drawing.Image)
		Me.btnCritical.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnCritical.Name = "btnCritical"
		Me.btnCritical.Size = New System.Drawing.Size(23, 22)
		Me.btnCritical.Text = "Kritisch"
		'
		'LogViewer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Name = "LogViewer"
		Me.Size = New System.Drawing.Size(611, 417)
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel6.ResumeLayout(False)
		Me.TableLayoutPanel6.PerformLayout()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		CType(Me.SplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		CType(Me.SplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		Me.SplitContainer1.Panel2.PerformLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.ResumeLayout(False)
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
		Me.mnuContext.ResumeLayout(False)
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
	Friend WithEvents Panel1 As Krypton.Toolkit.KryptonPanel
	Friend WithEvents grdItems As Krypton.Toolkit.KryptonDataGridView
	Friend WithEvents ToolStrip1 As ToolStrip
	Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
	Friend WithEvents PictureBox3 As PictureBox
	Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
	Friend WithEvents ToolStripLabel1 As ToolStripLabel
	Friend WithEvents cmbUsers As ToolStripComboBox
	Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
	Friend WithEvents btnDateSpan As ToolStripButton
	Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
	Friend WithEvents btnInfo As ToolStripButton
	Friend WithEvents btnDebug As ToolStripButton
	Friend WithEvents btnCritical As ToolStripButton
	Friend WithEvents ToolStripLabel2 As ToolStripLabel
	Friend WithEvents SplitContainer1 As Krypton.Toolkit.KryptonSplitContainer
	Friend WithEvents txtMessage As Krypton.Toolkit.KryptonTextBox
	Friend WithEvents btnRefresh As ToolStripButton
	Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
	Friend WithEvents mnuContext As ContextMenuStrip
	Friend WithEvents itmRefresh As ToolStripMenuItem
	Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
	Friend WithEvents itmInfo As ToolStripMenuItem
	Friend WithEvents itmDebug As ToolStripMenuItem
	Friend WithEvents itmCritical As ToolStripMenuItem
End Class
