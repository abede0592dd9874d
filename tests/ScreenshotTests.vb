Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports App.Layout

''' <summary>
''' Region and window capture as a user does it: a form with known text on the screen, the mouse
''' and keys reaching the selectors' hooks as window messages.
''' </summary>
<Collection("UI")>
Public Class ScreenshotTests
    Private Const Port As Integer = 18081

    Shared Sub New()
        ' The program reaches the translation stand-in through its .config; here, the same module and proxy.
        Try
            Global.TranslationService.Service.Start(Port)
        Catch ex As Net.Sockets.SocketException
        End Try
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port, False)
        Assert.True(Net.WebRequest.RegisterPrefix("https:", New Global.TranslationService.PlainRequestCreator))
    End Sub

    ''' <summary>
    ''' Shows toUnder first, so the text lies above it.
    ''' </summary>
    Private Shared Function ShowKnownText(Optional toUnder As Form = Nothing) As Form
        toUnder?.Show()
        Dim loBitmap As New Bitmap(520, 110)
        Using g = Graphics.FromImage(loBitmap)
            g.Clear(Color.White)
            g.DrawString("HELLO WORLD", New Font(FontFamily.GenericSansSerif, 40), Brushes.Black, 10, 20)
        End Using
        Dim loForm As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                     .Bounds = New Rectangle(200, 200, 520, 110), .BackgroundImage = loBitmap, .TopMost = True}
        loForm.Show()
        FormsPump.Until(Function() False, 300)
        Return loForm
    End Function

    Private Shared Sub Send(toSelector As Object, tcHook As String, toWindow As Control, tnMessage As Integer, Optional toScreenPoint As Point = Nothing, Optional toKey As Keys = Keys.None)
        Dim loHook = CType(toSelector.GetType().GetProperty(tcHook, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(toSelector), IMessageFilter)
        Dim loPoint = toWindow.PointToClient(toScreenPoint)
        Dim loMessage = Message.Create(toWindow.Handle, tnMessage, New IntPtr(CInt(toKey)), New IntPtr((loPoint.Y << 16) Or (loPoint.X And &HFFFF)))
        loHook.PreFilterMessage(loMessage)
        Application.DoEvents()
    End Sub

    Private Shared Function Overlay(toSelector As ScreenRegionSelector) As Form
        Return CType(GetType(ScreenRegionSelector).GetField("screenBlackForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(toSelector), Form)
    End Function

    ''' <summary>
    ''' Drags from toFrom to toTo over the overlay of a started selector, which shows the frozen
    ''' screen; returns "Captured" or "Cancelled".
    ''' </summary>
    Private Shared Function SelectRegion(toSelector As ScreenRegionSelector, toFrom As Point, toTo As Point) As String
        Dim lcEnd As String = Nothing
        AddHandler toSelector.Captured, Sub() lcEnd = "Captured"
        AddHandler toSelector.Cancelled, Sub() lcEnd = "Cancelled"
        Dim loOverlay = Overlay(toSelector)
        Send(toSelector, "_MouseHook", loOverlay, &H200, toFrom)
        Assert.NotNull(loOverlay.BackgroundImage)
        Send(toSelector, "_MouseHook", loOverlay, &H201, toFrom)
        Send(toSelector, "_MouseHook", loOverlay, &H200, toTo)
        Send(toSelector, "_MouseHook", loOverlay, &H202, toTo)
        Return lcEnd
    End Function

    ''' <summary>
    ''' The Screenshot role's main window: its source box offers the languages OCR reads, and each
    ''' capture freezes the screen anew.
    ''' </summary>
    <Fact>
    Public Sub RegionCapturedTwiceFromTheMainWindow_RecognizesAndTranslates_ZeroSizeCancels()
        Dim lcRole = Global.Telvanor.Kernel.App.AppTypeName
        Global.Telvanor.Kernel.App.AppTypeName = "Screenshot"
        ' An earlier test's refused licence would close the main window.
        Global.Telvanor.Kernel.GlobalInstances.StopApp = False
        FormsPump.OnUiThread(Sub()
                                 Using loMain As New MainForm, loKnown = ShowKnownText(loMain)
                                     Dim loSource = loMain.MainMenuStrip.Items.OfType(Of ToolStripComboBox)().First()
                                     Assert.Equal({"en", "es", "fr", "it", "pt", "ro"}, loSource.Items.Cast(Of String)())
                                     For Each lcSource In {"en", "fr"}
                                         loSource.SelectedItem = lcSource
                                         loMain.MainMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Capture region").PerformClick()
                                         Dim loSelector = CType(Find(loMain, "_Region"), ScreenRegionSelector)
                                         Assert.Equal("Captured", SelectRegion(loSelector, New Point(205, 205), New Point(714, 304)))
                                         Assert.Equal(New Size(510, 100), CType(Find(loMain, "picCapture"), PictureBox).Image.Size)
                                         Assert.Contains("HELLO WORLD", CType(Find(loMain, "txtRecognized"), TextBox).Text)
                                         Assert.Contains("[de] HELLO WORLD", CType(Find(loMain, "txtTranslated"), TextBox).Text)
                                         Assert.False(Overlay(loSelector).Visible)
                                     Next

                                     Dim loEmpty As New ScreenRegionSelector
                                     loEmpty.Start()
                                     Assert.Equal("Cancelled", SelectRegion(loEmpty, New Point(300, 250), New Point(300, 250)))
                                     Assert.Null(loEmpty.Image)

                                     ' A press before any move: the move that follows picks the screen.
                                     Dim loPressFirst As New ScreenRegionSelector
                                     loPressFirst.Start()
                                     Send(loPressFirst, "_MouseHook", Overlay(loPressFirst), &H201, New Point(205, 205))
                                     Send(loPressFirst, "_MouseHook", Overlay(loPressFirst), &H200, New Point(714, 304))
                                     Assert.NotNull(Overlay(loPressFirst).BackgroundImage)
                                     Send(loPressFirst, "_KeyboardHook", Overlay(loPressFirst), &H101, toKey:=Keys.Escape)
                                 End Using
                             End Sub)
        Global.Telvanor.Kernel.App.AppTypeName = lcRole
    End Sub

    <Fact>
    Public Sub Escape_CancelsBothSelectors()
        FormsPump.OnUiThread(Sub()
                                 Dim loRegion As New ScreenRegionSelector
                                 Dim llRegion As Boolean = False
                                 AddHandler loRegion.Cancelled, Sub() llRegion = True
                                 loRegion.Start()
                                 Send(loRegion, "_KeyboardHook", Overlay(loRegion), &H101, toKey:=Keys.Escape)
                                 Assert.True(llRegion)
                                 Assert.False(Overlay(loRegion).Visible)

                                 Dim loWindow As New WindowSelector
                                 Dim llWindow As Boolean = False
                                 AddHandler loWindow.Cancelled, Sub() llWindow = True
                                 loWindow.Start()
                                 Using loKnown = ShowKnownText()
                                     Send(loWindow, "_KeyboardHook", loKnown, &H101, toKey:=Keys.Escape)
                                 End Using
                                 Assert.True(llWindow)
                             End Sub)
    End Sub

    ''' <summary>
    ''' A click with no move before it captures the window under the cursor.
    ''' </summary>
    <Fact>
    Public Sub WindowCapture_OfAKnownForm()
        FormsPump.OnUiThread(Sub()
                                 Using loKnown = ShowKnownText()
                                     Dim loSelector As New WindowSelector With {.SourceLanguage = Global.Telvanor.Types.TranslatorLanguages.en, .TargetLanguage = Global.Telvanor.Types.TranslatorLanguages.de}
                                     Dim llCaptured As Boolean = False
                                     AddHandler loSelector.Captured, Sub() llCaptured = True
                                     Cursor.Position = New Point(400, 250)
                                     loSelector.Start()
                                     Send(loSelector, "_MouseHook", loKnown, &H201, New Point(400, 250))
                                     Assert.True(llCaptured)
                                     Assert.Equal(loKnown.Size, loSelector.Image.Size)
                                     Assert.Contains("HELLO WORLD", loSelector.RecognizedText)
                                 End Using
                             End Sub)
    End Sub
End Class
