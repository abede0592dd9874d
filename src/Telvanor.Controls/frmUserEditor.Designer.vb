<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserEditor
    Inherits Global.Telvanor.Controls.TelvanorEditorForm

    'Form overrides dispose to clean up the component list.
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
        Me.UserEditor1 = New Telvanor.Controls.UserEditor
        DirectCast(Me.BaseContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BaseContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'BaseContainer
        '
        Me.BaseContainer.Controls.Add(Me.UserEditor1)
        Me.BaseContainer.Size = New System.Drawing.Size(450, 145)
        '
        'UserEditor1
        '
        Me.UserEditor1.BackColor = System.Drawing.Color.Transparent
        Me.UserEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserEditor1.IsDirty = False
        Me.UserEditor1.Location = New System.Drawing.Point(3, 0)
        Me.UserEditor1.MinimumSize = New System.Drawing.Size(382, 57)
        Me.UserEditor1.Name = "UserEditor1"
        Me.UserEditor1.Size = New System.Drawing.Size(444, 145)
        Me.UserEditor1.TabIndex = 0
        '
        'frmUserEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 184)
        Me.MinimumSize = New System.Drawing.Size(472, 223)
        Me.Name = "frmUserEditor"
        Me.Text = "User Editor"
        DirectCast(Me.BaseContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BaseContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserEditor1 As Telvanor.Controls.UserEditor
End Class
