''' <summary>
''' The input folder of the document server, edited in PreferencesForm.
''' </summary>
Public Class DocServerSettingsEditor
    Inherits UserControl

    Public Property IsDirty As Boolean
    Friend WithEvents txtInputFolder As New TextBox With {.Dock = DockStyle.Top}

    Public Sub New()
        Me.Controls.Add(Me.txtInputFolder)
        Me.Controls.Add(New Label With {.Text = "Input folder", .Dock = DockStyle.Top, .AutoSize = True})
    End Sub

    Private Sub txtInputFolder_TextChanged(sender As Object, e As System.EventArgs) Handles txtInputFolder.TextChanged
        Me.IsDirty = True
    End Sub
End Class
