Imports Krypton.Toolkit
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel

''' <summary>
''' Chooses the current user's signature certificate; its serial number is stored in
''' UserSignatures.
''' </summary>
Public Class DigitalSignatureEditor
    Inherits TelvanorControl

    Private lblSign As New KryptonLabel With {.Text = "Digital signature", .Dock = DockStyle.Left, .AutoSize = True}
    Private WithEvents cmbSigns As New TelvanorComboboxSigns With {.Dock = DockStyle.Fill}
    Private _Loading As Boolean

    Public Sub New()
        Me.Controls.Add(cmbSigns)
        Me.Controls.Add(lblSign)
        Me.Padding = New Padding(3)
    End Sub

    Public Sub Init()
        _Loading = True
        cmbSigns.Init()
        Dim ldSignatures As New UserSignatures()
        ldSignatures.GetByUserId(GlobalInstances.UserId)
        cmbSigns.SelectNodeByName(If(ldSignatures.Items.Count > 0, ldSignatures.Items(0).__SignatureSerialNumber, A4Settings.StringDefaultSign))
        IsDirty = False
        _Loading = False
    End Sub

    Public Sub Save()
        If cmbSigns.SelectedNode Is Nothing Then Exit Sub
        Dim ldSignatures As New UserSignatures()
        ldSignatures.GetByUserId(GlobalInstances.UserId)
        If ldSignatures.Items.Count = 0 Then
            ldSignatures.Items.Add(New UserSignature With {.Fk_User = GlobalInstances.UserId, .SignatureSerialNumber = cmbSigns.SelectedNode.Name})
        Else
            ldSignatures.Items(0).__SignatureSerialNumber = cmbSigns.SelectedNode.Name
        End If
        ldSignatures.Save()
        IsDirty = False
    End Sub

    Private Sub cmbSigns_Changed(sender As Object, e As EventArgs) Handles cmbSigns.Changed
        If _Loading Then Exit Sub
        IsDirty = True
        OnChanged()
    End Sub

End Class
