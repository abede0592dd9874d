Imports System.IO
Imports Xunit
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.Logs

<Collection("Database")>
Public Class LogsTests

    <Fact>
    Public Sub WriteStoresARowThatTheFilterFindsByUserAndType()
        TestDb.Connect()
        Dim lcUser As String = "log" & Guid.NewGuid.ToString("N").Substring(0, 8)
        GlobalInstances.User = lcUser
        Dim loLogger As __logger = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Logs.dll", "Telvanor.Logs.Logger")
        Dim ldFrom As DateTime = Now.AddMinutes(-1)

        loLogger.__Write("first info", MessageType.Info)
        loLogger.__Write("a crash", MessageType.Exception)

        Dim loLogs As New Global.Telvanor.BusinessObjects.Logs
        loLogs.GetByFilter(lcUser, ldFrom, Now.AddMinutes(1), True, False, False)
        Assert.Equal("first info", Assert.Single(loLogs.Items).Message)
        loLogs.GetByFilter(lcUser, ldFrom, Now.AddMinutes(1), False, False, True)
        Assert.Equal("a crash", Assert.Single(loLogs.Items).Message)
    End Sub

    <Fact>
    Public Sub BugreportHoldsTheTextAndTheLastScreenshotWithItsFilteredStackTrace()
        Dim loLogger As __logger = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Logs.dll", "Telvanor.Logs.Logger")
        Dim loForm As Form = Nothing
        FormsPump.OnUiThread(Sub()
                                 loForm = New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(10, 10), .Size = New Size(200, 150)}
                                 loForm.Show()
                             End Sub)
        ' Without user32 a mouse press in the program's windows takes it (here, so that its stack
        ' trace names this test).
        Dim loFilter = CType(GetType(Global.Telvanor.Logs.Logger).GetField("moFilter", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static).GetValue(Nothing), IMessageFilter)
        loFilter.PreFilterMessage(Message.Create(IntPtr.Zero, &H201, IntPtr.Zero, IntPtr.Zero))
        FormsPump.OnUiThread(Sub() loForm.Dispose())
        Dim lcRoot As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bugreports")

        loLogger.__CreateBugreport("Message: boom")

        Dim lcReport As String = Directory.GetDirectories(lcRoot).OrderBy(Function(d) d).Last()
        Dim lcText As String = File.ReadAllText(Path.Combine(lcReport, "Bugreport.txt"))
        Assert.StartsWith("Message: boom", lcText)
        Assert.Contains(NameOf(BugreportHoldsTheTextAndTheLastScreenshotWithItsFilteredStackTrace), lcText)
        Assert.DoesNotContain("Telvanor.Logs.Screenshots", lcText)
        Assert.DoesNotContain("System.Environment", lcText)
        Assert.True(File.Exists(Path.Combine(lcReport, "Screenshot0.png")))
    End Sub

End Class
