Imports Telvanor.Kernel
Imports Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsEditor
    Inherits Telvanor.Controls.TelvanorControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsEditor))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PreferencesEditor1 = New Telvanor.Controls.PreferencesEditor()
        Me.MySqlEditor1 = New Telvanor.Controls.MySqlEditor()
        Me.WorkflowSettingsEditor1 = New Telvanor.Controls.WorkflowSettingsEditor()
        Me.DigitalSignatureEditor1 = New Telvanor.Controls.DigitalSignatureEditor()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PreferencesEditor1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MySqlEditor1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.WorkflowSettingsEditor1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DigitalSignatureEditor1, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(529, 492)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PreferencesEditor1
        '
        Me.PreferencesEditor1.BackColor = System.Drawing.Color.Transparent
        Me.PreferencesEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreferencesEditor1.IsDirty = False
        Me.PreferencesEditor1.Location = New System.Drawing.Point(3, 3)
        Me.PreferencesEditor1.MaximumSize = New System.Drawing.Size(0, 84)
        Me.PreferencesEditor1.MinimumSize = New System.Drawing.Size(0, 84)
        Me.PreferencesEditor1.Name = "PreferencesEditor1"
        Me.PreferencesEditor1.Size = New System.Drawing.Size(523, 84)
        Me.PreferencesEditor1.TabIndex = 0
        '
        'MySqlEditor1
        '
        Me.MySqlEditor1.BackColor = System.Drawing.Color.Transparent
        Me.MySqlEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MySqlEditor1.IsDirty = False
        Me.MySqlEditor1.Location = New System.Drawing.Point(3, 93)
        Me.MySqlEditor1.MaximumSize = New System.Drawing.Size(0, 55)
        Me.MySqlEditor1.MinimumSize = New System.Drawing.Size(310, 55)
        Me.MySqlEditor1.Name = "MySqlEditor1"
        Me.MySqlEditor1.Size = New System.Drawing.Size(523, 55)
        Me.MySqlEditor1.TabIndex = 1
        '
        'WorkflowSettingsEditor1
        '
        Me.WorkflowSettingsEditor1.BackColor = System.Drawing.Color.Transparent
        Me.WorkflowSettingsEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkflowSettingsEditor1.IsDirty = False
        Me.WorkflowSettingsEditor1.Location = New System.Drawing.Point(3, 154)
        Me.WorkflowSettingsEditor1.MinimumSize = New System.Drawing.Size(402, 191)
        Me.WorkflowSettingsEditor1.Name = "WorkflowSettingsEditor1"
        Me.WorkflowSettingsEditor1.Size = New System.Drawing.Size(523, 260)
        Me.WorkflowSettingsEditor1.TabIndex = 2
        '
        'DigitalSignatureEditor1
        '
        Me.DigitalSignatureEditor1.AutoSize = True
        Me.DigitalSignatureEditor1.BackColor = System.Drawing.Color.Transparent
        Me.DigitalSignatureEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalSignatureEditor1.IsDirty = False
        Me.DigitalSignatureEditor1.Location = New System.Drawing.Point(3, 420)
        Me.DigitalSignatureEditor1.MaximumSize = New System.Drawing.Size(0, 57)
        Me.DigitalSignatureEditor1.MinimumSize = New System.Drawing.Size(388, 57)
        Me.DigitalSignatureEditor1.Name = "DigitalSignatureEditor1"
        Me.DigitalSignatureEditor1.Size = New System.Drawing.Size(523, 57)
        Me.DigitalSignatureEditor1.TabIndex = 3
        Me.DigitalSignatureEditor1.Visible = False
        '
        'SettingsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SettingsEditor"
        Me.Size = New System.Drawing.Size(529, 492)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PreferencesEditor1 As Telvanor.Controls.PreferencesEditor
    Friend WithEvents MySqlEditor1 As Telvanor.Controls.MySqlEditor
    Friend WithEvents WorkflowSettingsEditor1 As Telvanor.Controls.WorkflowSettingsEditor
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents DigitalSignatureEditor1 As Telvanor.Controls.DigitalSignatureEditor
End Class
