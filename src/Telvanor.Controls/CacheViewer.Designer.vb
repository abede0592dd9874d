<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CacheViewer
    Inherits TelvanorControl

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CacheViewer))
        Me.pnlCharts = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel6 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonTableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.KryptonPanel1 = New Krypton.Toolkit.KryptonPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClearCache = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonTableLayoutPanel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCharts
        '
        Me.pnlCharts.AutoScroll = True
        Me.pnlCharts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCharts.Location = New System.Drawing.Point(0, 25)
        Me.pnlCharts.Name = "pnlCharts"
        Me.pnlCharts.Size = New System.Drawing.Size(565, 270)
        Me.pnlCharts.TabIndex = 0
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
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(571, 29)
        Me.TableLayoutPanel6.TabIndex = 6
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
        Me.Label5.Size = New System.Drawing.Size(537, 23)
        Me.Label5.StateCommon.ShortText.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.TabIndex = 1
        Me.Label5.Values.Text = "CACHE VIEWER"
        '
        'KryptonTableLayoutPanel1
        '
        Me.KryptonTableLayoutPanel1.BackgroundImage = CType(resources.GetObject("KryptonTableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.KryptonTableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.KryptonTableLayoutPanel1.ColumnCount = 1
        Me.KryptonTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.KryptonTableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.KryptonTableLayoutPanel1.Controls.Add(Me.KryptonPanel1, 0, 1)
        Me.KryptonTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonTableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonTableLayoutPanel1.Name = "KryptonTableLayoutPanel1"
        Me.KryptonTableLayoutPanel1.RowCount = 2
        Me.KryptonTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.KryptonTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.KryptonTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.KryptonTableLayoutPanel1.Size = New System.Drawing.Size(571, 330)
        Me.KryptonTableLayoutPanel1.TabIndex = 7
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.pnlCharts)
        Me.KryptonPanel1.Controls.Add(Me.ToolStrip1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(3, 32)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(565, 295)
        Me.KryptonPanel1.TabIndex = 8
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRefresh, Me.ToolStripSeparator3, Me.btnClearCache})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(565, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ReImpostazioni"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnClearCache
        '
        Me.btnClearCache.Image = CType(resources.GetObject("btnClearCache.Image"), System.Drawing.Image)
        Me.btnClearCache.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearCache.Name = "btnClearCache"
        Me.btnClearCache.Size = New System.Drawing.Size(88, 22)
        Me.btnClearCache.Text = "SVUOTA CACHE"
        '
        'CacheViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonTableLayoutPanel1)
        Me.Name = "CacheViewer"
        Me.Size = New System.Drawing.Size(571, 330)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonTableLayoutPanel1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlCharts As FlowLayoutPanel
    Friend WithEvents TableLayoutPanel6 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label5 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonTableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents KryptonPanel1 As Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnClearCache As ToolStripButton
End Class
