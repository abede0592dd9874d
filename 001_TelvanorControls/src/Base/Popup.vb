''' <summary>
''' Borderless drop-down window. It hides itself when it loses focus unless CanHide is False
''' (a drop-down of a control inside it is open).
''' </summary>
Public Class frmPopup
    Inherits Form

    Public Property CanHide As Boolean = True

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.Manual
        Me.TopMost = True
    End Sub

    Private Sub frmPopup_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If CanHide Then Me.Hide()
    End Sub

End Class

''' <summary>
''' Shows a control in a frmPopup at a screen position.
''' </summary>
Public Class Popup
    Inherits System.ComponentModel.Component

    Private loForm As frmPopup

    Public Sub Show(toControl As Control, toLocation As Point, toSize As Size)
        If loForm Is Nothing OrElse loForm.IsDisposed Then loForm = New frmPopup
        If toControl.Parent IsNot loForm Then
            loForm.Controls.Clear()
            toControl.Dock = DockStyle.Fill
            loForm.Controls.Add(toControl)
        End If
        loForm.Location = toLocation
        loForm.Size = toSize
        loForm.Show()
        loForm.Location = toLocation
        loForm.Activate()
    End Sub

    Public Sub Hide()
        If loForm IsNot Nothing AndAlso Not loForm.IsDisposed Then loForm.Hide()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso loForm IsNot Nothing Then loForm.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
