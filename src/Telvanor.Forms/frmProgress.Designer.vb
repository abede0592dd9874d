<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
    Inherits TelvanorForm

    Private Sub InitializeComponent()
        Me.lblMessage = New Krypton.Toolkit.KryptonWrapLabel()
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.pnlContent = New Krypton.Toolkit.KryptonPanel()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        Me.lblMessage.AutoSize = False
        Me.lblMessage.Location = New System.Drawing.Point(12, 10)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(276, 36)
        Me.prgBar.Location = New System.Drawing.Point(12, 52)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(276, 18)
        Me.prgBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pnlContent.Controls.Add(Me.lblMessage)
        Me.pnlContent.Controls.Add(Me.prgBar)
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        Me.ClientSize = New System.Drawing.Size(300, 82)
        Me.Controls.Add(Me.pnlContent)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ShowInTaskbar = False
        Me.Name = "frmProgress"
        Me.pnlContent.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblMessage As Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlContent As Krypton.Toolkit.KryptonPanel
End Class
