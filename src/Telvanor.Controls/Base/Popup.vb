''' <summary>
''' Borderless drop-down window. It hides itself when it loses focus, or on a mouse press outside
''' it in the program's windows (mono raises no Deactivate for it), unless CanHide is False (a
''' drop-down of a control inside it is open).
''' </summary>
Public Class frmPopup
    Inherits Form
    Implements IMessageFilter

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

    Private Sub frmPopup_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged, Me.Disposed
        If Me.Visible AndAlso Not Me.IsDisposed Then Application.AddMessageFilter(Me) Else Application.RemoveMessageFilter(Me)
    End Sub

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If (m.Msg = &H201 OrElse m.Msg = &H204 OrElse m.Msg = &H207) AndAlso Control.FromHandle(m.HWnd)?.FindForm() IsNot Me Then Me.OnDeactivate(EventArgs.Empty)
        Return False
    End Function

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
