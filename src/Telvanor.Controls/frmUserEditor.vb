''' <summary>
''' Hosts a UserEditor in an editable form that receives its user through Init, and stays open
''' unless it is cancelled or the user is valid.
''' </summary>
Public Class frmUserEditor

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.UserEditor1.EditorStrip.Editable = True

    End Sub

    Public Sub Init(ByVal toUser As Telvanor.BusinessObjects.User)
        Me.UserEditor1.Init(toUser)
    End Sub

    Private Sub frmUserEditor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any result other than Cancel, including None, keeps the form open while the editor is
        ' invalid.
        If (Me.DialogResult <> Windows.Forms.DialogResult.Cancel AndAlso Not (Me.UserEditor1.IsValid)) Then
            e.Cancel = True
        End If
    End Sub

End Class
