Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Types

''' <summary>
''' Toast placed by NotificationBox (manual position); it hides itself after a while, and
''' NotificationBox then drops it.
''' </summary>
Public Class frmNotification
    Implements __notificationform

    Public Sub __Init(tcMessage As String, toMessageboxStyle As MessageboxStyle, tcTitle As String) Implements __notificationform.__Init
        lblTitle.Values.Text = tcTitle
        lblMessage.Text = tcMessage
        Select Case toMessageboxStyle
            Case MessageboxStyle.Warning
                picIcon.Image = SystemIcons.Warning.ToBitmap()
            Case MessageboxStyle.Error, MessageboxStyle.FullError, MessageboxStyle.Stop
                picIcon.Image = SystemIcons.Error.ToBitmap()
            Case Else
                picIcon.Image = SystemIcons.Information.ToBitmap()
        End Select
        tmrHide.Start()
    End Sub

    Public Sub __HideImmediately() Implements __notificationform.__HideImmediately
        tmrHide.Stop()
        Hide()
    End Sub

    Private Sub OnHideTick(sender As Object, e As EventArgs) Handles tmrHide.Tick, lblMessage.Click
        __HideImmediately()
    End Sub
End Class
