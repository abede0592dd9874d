''' <summary>
''' Start window: shown before any message loop runs, so each step repaints it with Refresh.
''' </summary>
Public Class frmSplashScreen
    Inherits Form

    Private prgLoading As New ProgressBar With {.Dock = DockStyle.Bottom}

    Public Sub Init()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.Size = New Size(400, 120)
        Me.Controls.Add(New Label With {.Text = "Telvanor", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Me.Font.FontFamily, 20)})
        Me.Controls.Add(Me.prgLoading)
    End Sub

    Public Sub Progress(tnPercent As Integer)
        Me.prgLoading.Value = tnPercent
        Me.Refresh()
    End Sub
End Class
