<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsEditorWeb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsEditorWeb))
        Me.TableLayoutPanel1 = New Krypton.Toolkit.KryptonTableLayoutPanel()
        Me.PreferencesEditor1 = New Telvanor.Controls.PreferencesEditor()
        Me.MySqlEditor1 = New Telvanor.Controls.MySqlEditor()
        Me.WebSettingsEditor1 = New Telvanor.Controls.WebSettingsEditor()
        Me.ThirdPartySoftwareEditor1 = New Telvanor.Controls.ThirdPartySoftwareEditor()
        Me.TableLayoutPanel1.SuspendLayout
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"),System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.PreferencesEditor1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MySqlEditor1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.WebSettingsEditor1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ThirdPartySoftwareEditor1, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(529, 412)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PreferencesEditor1
        '
        Me.PreferencesEditor1.BackColor = System.Drawing.Color.Transparent
        Me.PreferencesEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreferencesEditor1.IsDirty = false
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
        Me.MySqlEditor1.IsDirty = false
        Me.MySqlEditor1.Location = New System.Drawing.Point(3, 93)
        Me.MySqlEditor1.MaximumSize = New System.Drawing.Size(0, 55)
        Me.MySqlEditor1.MinimumSize = New System.Drawing.Size(310, 55)
        Me.MySqlEditor1.Name = "MySqlEditor1"
        Me.MySqlEditor1.Size = New System.Drawing.Size(523, 55)
        Me.MySqlEditor1.TabIndex = 1
        '
        'WebSettingsEditor1
        '
        Me.WebSettingsEditor1.BackColor = System.Drawing.Color.Transparent
        Me.WebSettingsEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebSettingsEditor1.IsDirty = false
        Me.WebSettingsEditor1.Location = New System.Drawing.Point(3, 154)
        Me.WebSettingsEditor1.MinimumSize = New System.Drawing.Size(402, 90)
        Me.WebSettingsEditor1.Name = "WebSettingsEditor1"
        Me.WebSettingsEditor1.Size = New System.Drawing.Size(523, 90)
        Me.WebSettingsEditor1.TabIndex = 2
        '
        'ThirdPartySoftwareEditor1
        '
        Me.ThirdPartySoftwareEditor1.BackColor = System.Drawing.Color.Transparent
        Me.ThirdPartySoftwareEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdPartySoftwareEditor1.IsDirty = false
        Me.ThirdPartySoftwareEditor1.Location = New System.Drawing.Point(3, 250)
        Me.ThirdPartySoftwareEditor1.MinimumSize = New System.Drawing.Size(402, 191)
        Me.ThirdPartySoftwareEditor1.Name = "ThirdPartySoftwareEditor1"
        Me.ThirdPartySoftwareEditor1.Size = New System.Drawing.Size(523, 191)
        Me.ThirdPartySoftwareEditor1.TabIndex = 3
        '
        'SettingsEditorWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SettingsEditorWeb"
        Me.Size = New System.Drawing.Size(529, 412)
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents PreferencesEditor1 As PreferencesEditor
    Friend WithEvents MySqlEditor1 As MySqlEditor
    Friend WithEvents TableLayoutPanel1 As Krypton.Toolkit.KryptonTableLayoutPanel
    Friend WithEvents WebSettingsEditor1 As WebSettingsEditor
    Friend WithEvents ThirdPartySoftwareEditor1 As ThirdPartySoftwareEditor
End Class
