''' <summary>
''' Krypton link label whose click passes its Url property to Process.Start to open it.
''' </summary>
Public Class TelvanorLinkLabel
    Inherits Krypton.Toolkit.KryptonLinkLabel

    Public Property Url As String

    Private Sub TelvanorLinkLabel_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Process.Start(Url)
    End Sub
End Class
