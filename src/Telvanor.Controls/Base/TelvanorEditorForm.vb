Imports Krypton.Toolkit

''' <summary>
''' Dialog frame of the editors: derived forms put their editor in BaseContainer; OK and Cancel
''' close it with their DialogResult.
''' </summary>
Public Class TelvanorEditorForm
    Inherits KryptonForm

    Protected Friend WithEvents BaseContainer As KryptonPanel
    Protected Friend WithEvents btnOk As KryptonButton
    Protected Friend WithEvents btnCancel As KryptonButton
    Private pnlButtons As KryptonPanel

    Public Sub New()
        BaseContainer = New KryptonPanel With {.Dock = DockStyle.Fill, .Padding = New Padding(3, 0, 3, 0)}
        pnlButtons = New KryptonPanel With {.Dock = DockStyle.Bottom, .Height = 39}
        btnOk = New KryptonButton With {.Text = "OK", .DialogResult = DialogResult.OK, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        btnCancel = New KryptonButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        btnOk.SetBounds(pnlButtons.Width - 186, 7, 87, 25)
        btnCancel.SetBounds(pnlButtons.Width - 93, 7, 87, 25)
        pnlButtons.Controls.Add(btnOk)
        pnlButtons.Controls.Add(btnCancel)
        Me.Controls.Add(BaseContainer)
        Me.Controls.Add(pnlButtons)
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
    End Sub

End Class
