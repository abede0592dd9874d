<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessagebox
    Inherits TelvanorForm

    Private Sub InitializeComponent()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New Krypton.Toolkit.KryptonWrapLabel()
        Me.btnFirst = New Krypton.Toolkit.KryptonButton()
        Me.btnSecond = New Krypton.Toolkit.KryptonButton()
        Me.pnlContent = New Krypton.Toolkit.KryptonPanel()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.lblMessage.AutoSize = False
        Me.lblMessage.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.lblMessage.Location = New System.Drawing.Point(56, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(316, 60)
        Me.btnFirst.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.btnFirst.Location = New System.Drawing.Point(216, 84)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(75, 25)
        Me.btnFirst.TabIndex = 0
        Me.btnSecond.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.btnSecond.Location = New System.Drawing.Point(297, 84)
        Me.btnSecond.Name = "btnSecond"
        Me.btnSecond.Size = New System.Drawing.Size(75, 25)
        Me.btnSecond.TabIndex = 1
        Me.pnlContent.Controls.Add(Me.picIcon)
        Me.pnlContent.Controls.Add(Me.lblMessage)
        Me.pnlContent.Controls.Add(Me.btnFirst)
        Me.pnlContent.Controls.Add(Me.btnSecond)
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        Me.ClientSize = New System.Drawing.Size(384, 121)
        Me.Controls.Add(Me.pnlContent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmMessagebox"
        Me.pnlContent.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents btnFirst As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSecond As Krypton.Toolkit.KryptonButton
    Friend WithEvents pnlContent As Krypton.Toolkit.KryptonPanel
End Class
