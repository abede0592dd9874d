' Lets the user drag a rectangle on one screen and turns that area into a capture result. Start
' installs global keyboard and mouse hooks and shows the overlay. The first mouse move picks the
' screen under the cursor, freezes a snapshot of it as the overlay background and fades the
' overlay in. A left press without Ctrl anchors the drag, and each move updates the ordered
' rectangle and the overlay. Mouse-up either cancels on an empty area or copies the area and
' passes it to CaptureOutput.ProcessCapture; both paths dispose the hooks and raise Cancelled or
' Captured, and Escape cancels the same way.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telvanor.Types

Public Class ScreenRegionSelector
#Region "FIELDS"

    ''' <summary>
    ''' Both hooks are created anew in each Start, and WithEvents lets the Handles clauses attach to
    ''' each new instance. Every finish, captured or cancelled, disposes them.
    ''' </summary>
    Private WithEvents _KeyboardHook As Telvanor.Hid.Hooks.KeyboardHook = Nothing
    Private WithEvents _MouseHook As Telvanor.Hid.Hooks.MouseHook = Nothing

    ''' <summary>
    ''' Screen the overlay currently covers. Nothing makes the next mouse move pick a screen and
    ''' take a new snapshot.
    ''' </summary>
    Private CurrentScreen As Screen = Nothing

    ''' <summary>
    ''' Overlay fitted over the chosen screen. Its background is the frozen snapshot, and
    ''' SetCoordinates receives the current selection.
    ''' </summary>
    Private screenBlackForm As New OverlayForm
    ''' <summary>
    ''' Set by either Ctrl key through the keyboard hook. While it is true, a left press passes
    ''' through and anchors nothing.
    ''' </summary>
    Private ctrlIsPressed As Boolean = False
    ''' <summary>
    ''' Drag end and anchor, in screen coordinates. (0,0) doubles as "not set", so a press exactly
    ''' at the origin counts as no anchor.
    ''' </summary>
    Private rect_current_end As Point = New Point(0, 0)
    Private area_screenshot_is_running As Boolean = False
    Private magnifier As New MagnifierForm
    Private gui_mode As Boolean = False
    Private recognized_text As String = String.Empty
    ''' <summary>
    ''' Selection as Left/Top/Right/Bottom in screen coordinates, kept with Left &lt;= Right and Top
    ''' &lt;= Bottom. All zero means nothing is selected.
    ''' </summary>
    Private area_screenshot As Margins
    Private bmp_image As Image = Nothing
    Private translated_text As String = String.Empty
    ''' <summary>
    ''' Snapshot of the current screen, disposed and replaced whenever the screen changes.
    ''' </summary>
    Private screenBlackForm_bmp As Bitmap
    Private rect_current_start As Point = New Point(0, 0)

#End Region

#Region "AREASCREENSHOT"
    'MAIN WORKER
    Public Sub Start(Optional _guimode As Boolean = False)
        ' gui_mode is only stored here and forwarded to ProcessCapture at mouse-up.
        Me.gui_mode = _guimode

        ' Clearing both points lets the first move switch screens freely, and keeps move handling
        ' from drawing a selection.
        Me.rect_current_start = New Point(0, 0)
        Me.rect_current_end = New Point(0, 0)
        ' The first move picks the screen again and takes its snapshot.
        Me.CurrentScreen = Nothing
        Me.area_screenshot_is_running = True

        Me._KeyboardHook = New Telvanor.Hid.Hooks.KeyboardHook
        Me._MouseHook = New Telvanor.Hid.Hooks.MouseHook

        ' The overlay is hidden before the copy so it stays out of the snapshot. This bitmap is
        ' disposed and replaced by the first move's screen pick.
        Me.screenBlackForm.Hide()

        Me.screenBlackForm_bmp?.Dispose()
        Me.screenBlackForm_bmp = New Bitmap(screenBlackForm.Width, screenBlackForm.Height)
        Using graphics = System.Drawing.Graphics.FromImage(screenBlackForm_bmp)
            graphics.CopyFromScreen(New Point(0, 0), New Point(0, 0), New Size(screenBlackForm.Width, screenBlackForm.Height))
        End Using
        ' The background stays empty until the first move sets the per-screen snapshot. DoEvents
        ' lets the refresh be processed before the form is shown again.
        screenBlackForm.BackgroundImage = Nothing
        screenBlackForm.Invalidate()
        screenBlackForm.Refresh()
        Application.DoEvents()
        screenBlackForm.Show()
        screenBlackForm.WindowState = FormWindowState.Maximized

        ' Mouse-up reads a zero area as "nothing selected".
        Me.area_screenshot.Left = 0
        Me.area_screenshot.Right = 0
        Me.area_screenshot.Top = 0
        Me.area_screenshot.Bottom = 0

    End Sub

    Public Sub HandleMouseDown(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.MouseHookEventArgs) Handles _MouseHook.MouseDown
        ' Only a left press without Ctrl anchors a drag. That press is marked as blocked, and
        ' other presses are left untouched.
        If e.Button = MouseButtons.Left Then
            If Me.ctrlIsPressed = False Then
                e.Block = True
                Me.rect_current_start = New Point(e.Location.X, e.Location.Y)
            End If
        End If
    End Sub

    Private Sub HOOK_MOUSEMOVE(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.MouseHookEventArgs) Handles _MouseHook.MouseMove

        If Me.area_screenshot_is_running = True Then

            ' The magnifier is fed the frozen snapshot, not the live screen, and hides while the
            ' cursor is outside the current screen.
            If Me.CurrentScreen IsNot Nothing Then
                If Me.CurrentScreen.Bounds.Contains(e.Location) = True Then
                    Me.magnifier.UpdateMagnifier(Me.CurrentScreen, e.Location, Me.screenBlackForm_bmp)
                Else
                    Me.magnifier.Hide()
                End If

            End If

            Dim x1 As Integer
            Dim x2 As Integer
            Dim y1 As Integer
            Dim y2 As Integer

            ' Screens are switched only before a drag is anchored, so a selection never spans
            ' two screens; a drag anchored before the first move picks its screen here too.
            If Me.rect_current_start.X = 0 And Me.rect_current_start.Y = 0 OrElse Me.CurrentScreen Is Nothing Then
                For Each s As Screen In Screen.AllScreens
                    If s.Bounds.Contains(e.Location) Then
                        If Me.CurrentScreen Is s = False Then
                            Me.CurrentScreen = s
                            ' The form is made nearly transparent and un-maximised before it is
                            ' hidden and fitted to the new screen's bounds.
                            Me.screenBlackForm.Opacity = 0.001
                            Me.screenBlackForm.WindowState = FormWindowState.Normal
                            Me.screenBlackForm.Hide()
                            Me.screenBlackForm.Left = Me.CurrentScreen.Bounds.X
                            Me.screenBlackForm.Top = Me.CurrentScreen.Bounds.Y
                            Me.screenBlackForm.Width = Me.CurrentScreen.Bounds.Width
                            Me.screenBlackForm.Height = Me.CurrentScreen.Bounds.Height

                            ' The new screen is copied from its own offset to (0,0) of a bitmap of
                            ' its size; a screen at X=1920 is copied from (1920,0). The magnifier
                            ' is hidden during the copy.
                            Me.screenBlackForm_bmp?.Dispose()
                            Me.screenBlackForm_bmp = New Bitmap(screenBlackForm.Width, screenBlackForm.Height)
                            Me.magnifier.Hide()
                            Using graphics = System.Drawing.Graphics.FromImage(screenBlackForm_bmp)
                                graphics.CopyFromScreen(New Point(Me.CurrentScreen.Bounds.X, Me.CurrentScreen.Bounds.Y), New Point(0, 0), New Size(Me.CurrentScreen.Bounds.Width, Me.CurrentScreen.Bounds.Height))
                            End Using
                            Me.magnifier.Show()
                            Me.screenBlackForm.BackgroundImage = screenBlackForm_bmp
                            Me.screenBlackForm.Invalidate()

                            Me.screenBlackForm.Show()

                            ' Opacity rises from 0 in steps of 0.1, with a message pump on each
                            ' step so every opacity level is processed.
                            Dim fade As Double = 0.0
                            Do
                                Application.DoEvents()
                                Me.screenBlackForm.Opacity = fade
                                fade = fade + 0.1
                            Loop While fade <= 1

                            ' Only the first screen containing the cursor is used.
                            Exit For
                        End If
                    End If
                Next
            End If

            ' Until a press anchors the drag, both points are still (0,0), so the move only serves
            ' screen picking and the magnifier.
            If Me.rect_current_end.X = 0 And Me.rect_current_end.Y = 0 And Me.rect_current_start.X = 0 And Me.rect_current_start.Y = 0 Then Exit Sub

            ' Moves outside the current screen leave the selection as it was, which keeps the
            ' rectangle within one screen.
            If Me.CurrentScreen.Bounds.Contains(e.Location) Then
                Me.rect_current_end = New Point(e.Location.X, e.Location.Y)

                ' Start and end are ordered per axis. For example, anchor (300,200) and cursor
                ' (100,250) give Left 100, Right 300, Top 200 and Bottom 250, a 200x50 box.
                If Me.rect_current_start.X < Me.rect_current_end.X Then
                    x1 = Me.rect_current_start.X
                    x2 = Me.rect_current_end.X
                Else
                    x1 = Me.rect_current_end.X
                    x2 = Me.rect_current_start.X
                End If

                If Me.rect_current_start.Y < Me.rect_current_end.Y Then
                    y1 = Me.rect_current_start.Y
                    y2 = Me.rect_current_end.Y
                Else
                    y1 = Me.rect_current_end.Y
                    y2 = Me.rect_current_start.Y
                End If

                With Me.area_screenshot
                    .Left = x1
                    .Right = x2
                    .Top = y1
                    .Bottom = y2

                    ' The overlay gets the box's top-left corner and size, together with the
                    ' screen the box lies on.
                    Me.screenBlackForm.SetCoordinates(Me.CurrentScreen, New Point(.Left, .Top), New Size(.Right - .Left, .Bottom - .Top))

                    If Debugger.IsAttached Then
                        Console.WriteLine(.Left.ToString & " - " & .Top.ToString & " - " & .Right.ToString & " - " & .Bottom.ToString)
                    End If
                End With
            End If
        End If

    End Sub

    Private Sub HOOK_MOUSEUP(sender As Object, e As Telvanor.Hid.EventArgs.MouseHookEventArgs) Handles _MouseHook.MouseUp

        ' Zero width or height counts as a cancel. That covers a click without a drag and a
        ' release with no press at all.
        If Me.area_screenshot.Right = Me.area_screenshot.Left Or Me.area_screenshot.Bottom = Me.area_screenshot.Top Then
            Me.magnifier.Hide()

            Me.screenBlackForm.Hide()

            Me._KeyboardHook.Dispose()
            Me._MouseHook.Dispose()

            ' A fresh CaptureResult supplies the empty outputs, so a cancel also clears the
            ' results of an earlier capture.
            Dim o As New CaptureResult
            Me.bmp_image = o.Image
            Me.translated_text = o.TranslatedText
            Me.recognized_text = o.RecognizedText
            RaiseEvent Cancelled()
        Else
            With Me.area_screenshot
                ' Right and Bottom are widened by one so the end pixel is included. Left 100 and
                ' Right 300 give a 201-pixel-wide bitmap.
                .Right += 1
                .Bottom += 1
                Dim capturebmp As New Bitmap(.Right - .Left, .Bottom - .Top)

                ' The overlay and magnifier are hidden before the screen copy so they are not in
                ' the image.
                Me.magnifier.Hide()
                Me.screenBlackForm.Hide()

                Dim g As Graphics = Graphics.FromImage(capturebmp)

                Try

                    g.CopyFromScreen(New Point(.Left, .Top), New Point(0, 0), New Size(.Right - .Left, .Bottom - .Top))

                    'ENDS MOUSE HOOK
                    Me._KeyboardHook.Dispose()
                    Me._MouseHook.Dispose()

                    ' The hooks are disposed before ProcessCapture runs. Provider, ApiKey and both
                    ' languages must be set before this point, because they are only read here.
                    Dim captureResult As CaptureResult = CaptureOutput.ProcessCapture(capturebmp, Me.Provider, Me.ApiKey, Me.gui_mode, Me.SourceLanguage, Me.TargetLanguage)

                    Me.bmp_image = captureResult.Image
                    Me.translated_text = captureResult.TranslatedText
                    Me.recognized_text = captureResult.RecognizedText

                    ' The area is zeroed after a capture so it reads as empty again.
                    .Left = 0
                    .Top = 0
                    .Bottom = 0
                    .Right = 0

                    RaiseEvent Captured()
                Finally
                    ' Only the Graphics is disposed here; capturebmp has been handed to
                    ' ProcessCapture.
                    If g IsNot Nothing Then
                        g.Dispose()
                    End If
                End Try
            End With
        End If
    End Sub

#End Region

#Region "KEYBOARD"

    Private Sub Hook_KeyboardDown(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.KeyboardHookEventArgs) Handles _KeyboardHook.KeyDown
        ' Either Ctrl key sets the flag, and key-up of either key clears it below.
        If e.KeyCode = Keys.LControlKey Or e.KeyCode = Keys.RControlKey Then
            Me.ctrlIsPressed = True
        End If
    End Sub

    Private Sub Hook_KeyboardUp(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.KeyboardHookEventArgs) Handles _KeyboardHook.KeyUp

        ' Escape acts on key-up and cancels the same way as an empty selection, including clearing
        ' earlier outputs.
        If e.KeyCode = Keys.Escape Then
            Me.magnifier.Hide()
            Me.screenBlackForm.Hide()
            Me._KeyboardHook.Dispose()
            Me._MouseHook.Dispose()
            Dim o As New CaptureResult
            Me.bmp_image = o.Image
            Me.translated_text = o.TranslatedText
            Me.recognized_text = o.RecognizedText
            RaiseEvent Cancelled()

        End If
        If e.KeyCode = Keys.LControlKey Or e.KeyCode = Keys.RControlKey Then

            Me.ctrlIsPressed = False
        End If
    End Sub

#End Region

#Region "PROPERTIES"

    ''' <summary>
    ''' Both events are raised after the hooks are disposed and the outputs are stored, so handlers
    ''' can read Image and the text properties.
    ''' </summary>
    Public Delegate Sub RegionCancelledHandler()
    Public Delegate Sub RegionCapturedHandler()

    Public Event Cancelled As RegionCancelledHandler
    Public Event Captured As RegionCapturedHandler

    Public Property Provider As Kind

    Public Property ApiKey As String

    ''' <summary>
    ''' Outputs of the last finished selection: whatever ProcessCapture returned, or Nothing and
    ''' empty strings after a cancel.
    ''' </summary>
    Public ReadOnly Property RecognizedText As String
        Get
            Return Me.recognized_text
        End Get
    End Property

    Public ReadOnly Property Image As Image
        Get
            Return Me.bmp_image
        End Get
    End Property

    Public ReadOnly Property TranslatedText As String
        Get
            Return Me.translated_text
        End Get
    End Property

    Public Property SourceLanguage As TranslatorLanguages

    Public Property TargetLanguage As TranslatorLanguages

#End Region

End Class
