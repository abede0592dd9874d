<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValueTextbox
    Inherits TelvanorControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtValue = New Krypton.Toolkit.KryptonTextBox()
        Me.SuspendLayout()
        '
        'txtValue
        '
        Me.txtValue.AcceptsReturn = True
        Me.txtValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtValue.Location = New System.Drawing.Point(3, 1)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(44, 21)
        Me.txtValue.StateCommon.Back.Color1 = System.Drawing.Color.MediumSeaGreen
        Me.txtValue.StateCommon.Border.DrawBorders = Krypton.Toolkit.PaletteDrawBorders.None
        Me.txtValue.StateCommon.Content.Color1 = System.Drawing.Color.White
        Me.txtValue.StateNormal.Border.DrawBorders = Krypton.Toolkit.PaletteDrawBorders.None
        Me.txtValue.TabIndex = 6
        '
        'ValueTextbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Controls.Add(Me.txtValue)
        Me.MaximumSize = New System.Drawing.Size(0, 20)
        Me.MinimumSize = New System.Drawing.Size(50, 20)
        Me.Name = "ValueTextbox"
        Me.Size = New System.Drawing.Size(50, 20)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtValue As Krypton.Toolkit.KryptonTextBox
End Class
