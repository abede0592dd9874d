<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelvanorComboboxTreeView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing Then _Container.Dispose()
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
        Me.KryptonDropButton1 = New Krypton.Toolkit.KryptonDropButton()
        Me.KryptonTreeView1 = New Krypton.Toolkit.KryptonTreeView()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.picCaption = New System.Windows.Forms.PictureBox()
        Me.KryptonTextBox1 = New Krypton.Toolkit.KryptonTextBox()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonDropButton1
        '
        Me.KryptonDropButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonDropButton1.Location = New System.Drawing.Point(92, 2)
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.Size = New System.Drawing.Size(16, 17)
        Me.KryptonDropButton1.Splitter = False
        Me.KryptonDropButton1.TabIndex = 5
        Me.KryptonDropButton1.Values.Text = ""
        '
        'KryptonTreeView1
        '
        Me.KryptonTreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonTreeView1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonTreeView1.Name = "KryptonTreeView1"
        Me.KryptonTreeView1.Size = New System.Drawing.Size(110, 21)
        Me.KryptonTreeView1.TabIndex = 6
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(2, 2)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(16, 16)
        Me.picIcon.TabIndex = 8
        Me.picIcon.TabStop = False
        '
        'picCaption
        '
        Me.picCaption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCaption.Location = New System.Drawing.Point(19, 2)
        Me.picCaption.Name = "picCaption"
        Me.picCaption.Size = New System.Drawing.Size(72, 16)
        Me.picCaption.TabIndex = 9
        Me.picCaption.TabStop = False
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.Location = New System.Drawing.Point(0, 36)
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.KryptonTextBox1.TabIndex = 10
        Me.KryptonTextBox1.Text = "KryptonTextBox1"
        '
        'TelvanorComboboxTreeView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.KryptonTextBox1)
        Me.Controls.Add(Me.picCaption)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.KryptonDropButton1)
        Me.Controls.Add(Me.KryptonTreeView1)
        Me.MaximumSize = New System.Drawing.Size(10000000, 21)
        Me.Name = "TelvanorComboboxTreeView"
        Me.Size = New System.Drawing.Size(110, 21)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCaption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonDropButton1 As Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonTreeView1 As Krypton.Toolkit.KryptonTreeView
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents picCaption As PictureBox
    Friend WithEvents KryptonTextBox1 As Krypton.Toolkit.KryptonTextBox
End Class
