<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotification
    Inherits TelvanorForm

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrHide = New System.Windows.Forms.Timer(Me.components)
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New Krypton.Toolkit.KryptonLabel()
        Me.lblMessage = New Krypton.Toolkit.KryptonWrapLabel()
        Me.pnlContent = New Krypton.Toolkit.KryptonPanel()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        Me.tmrHide.Interval = 5000
        Me.picIcon.Location = New System.Drawing.Point(8, 8)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.lblTitle.Location = New System.Drawing.Point(48, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(244, 20)
        Me.lblMessage.AutoSize = False
        Me.lblMessage.Location = New System.Drawing.Point(48, 28)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(244, 64)
        Me.pnlContent.Controls.Add(Me.picIcon)
        Me.pnlContent.Controls.Add(Me.lblTitle)
        Me.pnlContent.Controls.Add(Me.lblMessage)
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        Me.ClientSize = New System.Drawing.Size(300, 100)
        Me.Controls.Add(Me.pnlContent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Name = "frmNotification"
        Me.pnlContent.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tmrHide As System.Windows.Forms.Timer
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMessage As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents pnlContent As Krypton.Toolkit.KryptonPanel
End Class
