Imports System.IO
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.Logs

''' <summary>
''' Writes log rows through the business objects and bug reports with the last screenshots.
''' </summary>
Public Class Logger
    Implements __logger

    Public Shared Screenshots As New Screenshots
    Private Shared moHook As MouseGlobalHook

    Private Shared moFilter As MouseDownFilter

    Public Sub New()
        If moHook IsNot Nothing OrElse moFilter IsNot Nothing Then Return
        ' The hook needs user32; where it cannot be created, the program's own mouse presses
        ' take the screenshots.
        Try
            moHook = New MouseGlobalHook
            AddHandler MouseGlobalHook.Mouse_Left_Down, Sub(p) Screenshots.Take(MouseButtons.Left)
            AddHandler MouseGlobalHook.Mouse_Right_Down, Sub(p) Screenshots.Take(MouseButtons.Right)
            AddHandler MouseGlobalHook.Mouse_Middle_Down, Sub(p) Screenshots.Take(MouseButtons.Middle)
        Catch ex As Exception
            moFilter = New MouseDownFilter
            Application.AddMessageFilter(moFilter)
        End Try
    End Sub

    Private Class MouseDownFilter
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Select Case m.Msg
                Case MouseGlobalHook.WM_LBUTTONDOWN : Screenshots.Take(MouseButtons.Left)
                Case MouseGlobalHook.WM_RBUTTONDOWN : Screenshots.Take(MouseButtons.Right)
                Case MouseGlobalHook.WM_MBUTTONDOWN : Screenshots.Take(MouseButtons.Middle)
            End Select
            Return False
        End Function
    End Class

    Public Sub __Write(tcMessage As String, toMessageType As Object) Implements __logger.__Write
        Dim loLogs As New BusinessObjects.Logs
        loLogs.Items.Add(New BusinessObjects.Log(0, GlobalInstances.User, Now, CInt(toMessageType), tcMessage))
        loLogs.Save()
    End Sub

    ''' <summary>
    ''' Writes the text and the last screenshots with their filtered stack traces to a new folder
    ''' under "Bugreports" beside the program.
    ''' </summary>
    Public Sub __CreateBugreport(Optional tcException As String = "") Implements __logger.__CreateBugreport
        Dim lcDirectory As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bugreports", Now.ToString("yyyyMMdd_HHmmss_fff"))
        Directory.CreateDirectory(lcDirectory)
        Dim lcReport As String = tcException & Environment.NewLine
        For lnIndex As Integer = 0 To Screenshots.Items.Count - 1
            Dim loScreenshot As Screenshot = Screenshots.Items(lnIndex)
            loScreenshot.Image.Save(Path.Combine(lcDirectory, $"Screenshot{lnIndex}.png"), Imaging.ImageFormat.Png)
            lcReport &= $"Screenshot{lnIndex}.png {loScreenshot.Time}{Environment.NewLine}{loScreenshot.GetFilteredStackTrace()}"
        Next
        File.WriteAllText(Path.Combine(lcDirectory, "Bugreport.txt"), lcReport)
    End Sub
End Class
