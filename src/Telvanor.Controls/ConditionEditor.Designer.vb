Imports Telvanor.Kernel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionEditor
    Inherits TelvanorControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                CleanupContainer()
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified in the Windows Form Designer.  
    'Do not modify it in the code editor.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConditionEditor))
        Me.tblContainer = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.SuspendLayout
        '
        'tblContainer
        '
        Me.tblContainer.AutoScroll = true
        Me.tblContainer.BackgroundImage = CType(resources.GetObject("tblContainer.BackgroundImage"),System.Drawing.Image)
        Me.tblContainer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tblContainer.ColumnCount = 1
        Me.tblContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.tblContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblContainer.Location = New System.Drawing.Point(0, 0)
        Me.tblContainer.Margin = New System.Windows.Forms.Padding(5)
        Me.tblContainer.Name = "tblContainer"
        Me.tblContainer.RowCount = 1
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblContainer.Size = New System.Drawing.Size(389, 346)
        Me.tblContainer.TabIndex = 1
        '
        'ConditionEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.tblContainer)
        Me.Name = "ConditionEditor"
        Me.Size = New System.Drawing.Size(389, 346)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents tblContainer As Krypton.Toolkit.KryptonTableLayoutPanel

End Class
