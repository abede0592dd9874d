' Lets the user pick a window with the mouse and turns that window's on-screen rectangle into a
' capture result. Start turns tracking on and installs global keyboard and mouse hooks. Each move
' looks up the window under the cursor, reads its bounds into AreaRect and fits the outline around
' them. A left click without Ctrl copies AreaRect from the screen, disposes the hooks, passes the
' bitmap to CaptureOutput.ProcessCapture and raises Captured. Escape disposes the hooks, clears
' the outputs and raises Cancelled.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Telvanor.Types

Public Class WindowSelector
    Private WithEvents _KeyboardHook As Telvanor.Hid.Hooks.KeyboardHook = Nothing
    Private WithEvents _MouseHook As Telvanor.Hid.Hooks.MouseHook = Nothing

    ''' <summary>
    ''' Outline drawn 2 pixels outside the hovered window. Its own handle is skipped in the lookup.
    ''' </summary>
    Dim outline As New CaptureOverlayForm
    Private ctrlIsPressed As Boolean = False
    Dim trackingCursor As Boolean = False
    Private gui_mode As Boolean = False
    ''' <summary>
    ''' Compared with the cursor position to decide on a lookup. Nothing below updates it, so it
    ''' stays (0,0) after Start.
    ''' </summary>
    Private currentFormLocation As Point = New Point(0, 0)
    Private recognized_text As String = String.Empty
    ''' <summary>
    ''' Bounds of the hovered window, in screen coordinates. They start all zero, which a click
    ''' reads as no window.
    ''' </summary>
    Private AreaRect As Margins
    Private bmp_image As Image = Nothing
    Private translated_text As String = String.Empty

    Public Delegate Sub WindowCancelledHandler()
    Public Delegate Sub WindowCapturedHandler()

    Public Event Cancelled As WindowCancelledHandler
    Public Event Captured As WindowCapturedHandler

    'MAIN WORKER
    Public Sub Start(Optional _guimode As Boolean = False)

        Me.gui_mode = _guimode
        Me.currentFormLocation = New Point(0, 0)
        Me.trackingCursor = True

        Me._KeyboardHook = New Telvanor.Hid.Hooks.KeyboardHook
        Me._MouseHook = New Telvanor.Hid.Hooks.MouseHook

    End Sub

    ''' <summary>
    ''' Either Ctrl key sets the flag, and key-up of either key clears it below. While it is set,
    ''' left clicks are ignored.
    ''' </summary>
    Private Sub Hook_KeyboardDown(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.KeyboardHookEventArgs) Handles _KeyboardHook.KeyDown
        If e.KeyCode = Keys.LControlKey Or e.KeyCode = Keys.RControlKey Then
            Me.ctrlIsPressed = True
        End If
    End Sub

    Private Sub Hook_KeyboardUp(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.KeyboardHookEventArgs) Handles _KeyboardHook.KeyUp
        ' Escape on key-up cancels: a fresh CaptureResult clears results left over from an earlier
        ' capture.
        If e.KeyCode = Keys.Escape Then
            Me.outline.Hide()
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

#Region "CAPTURE"

    Private Sub Hook_MouseMove(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.MouseHookEventArgs) Handles _MouseHook.MouseMove
        Dim hWndCursor As IntPtr
        If Me.trackingCursor = True Then
            ' When the cursor sits at currentFormLocation, hWndCursor stays zero, and the zero
            ' check below then skips the update.
            If (Me.currentFormLocation.X = System.Windows.Forms.Cursor.Position.X) = False Or (Me.currentFormLocation.Y = System.Windows.Forms.Cursor.Position.Y) = False Then
                hWndCursor = NativeWindowMethods.WindowFromPoint(System.Windows.Forms.Cursor.Position)
            End If
            ' The outline's own window is skipped, so hovering over it keeps the previous
            ' rectangle.
            If Not hWndCursor = Me.outline.Handle AndAlso hWndCursor <> IntPtr.Zero Then
                ' DWM is asked for the frame bounds first. A non-zero return means failure, and
                ' GetWindowRect then fills AreaRect instead.
                Dim dataSize As Integer = Marshal.SizeOf(GetType(Margins))
                ' 9 = DWMWA_EXTENDED_FRAME_BOUNDS
                If NativeWindowMethods.DwmGetWindowAttribute(hWndCursor, 9, Me.AreaRect, dataSize) <> 0 Then
                    NativeWindowMethods.GetWindowRect(hWndCursor, Me.AreaRect)
                End If

                With Me.AreaRect
                    ' For example, a window from (100,50) to (500,350) gives an outline at (98,48)
                    ' sized 404x304, 2 pixels clear on each side.
                    Me.outline.SetCoordinates(New Point(.Left - 2, .Top - 2), New Size(.Right - .Left + 4, .Bottom - .Top + 4))
                End With
                If System.Diagnostics.Debugger.IsAttached = True Then Console.WriteLine(Me.AreaRect.Left.ToString & " - " & Me.AreaRect.Top.ToString & " - " & Me.AreaRect.Right.ToString & " - " & Me.AreaRect.Bottom.ToString)

            End If
        End If
    End Sub

    Public Sub HandleMouseDown(ByVal sender As Object, ByVal e As Telvanor.Hid.EventArgs.MouseHookEventArgs) Handles _MouseHook.MouseDown
        If e.Button = MouseButtons.Left Then
            If Me.ctrlIsPressed = False Then
                ' A click before any move takes the window under the cursor; over no window it is
                ' ignored, so no empty bitmap is made.
                Me.Hook_MouseMove(sender, e)
                ' This path returns before the click is marked as blocked, so the click is left as
                ' it was.
                If Me.AreaRect.Right <= Me.AreaRect.Left Or Me.AreaRect.Bottom <= Me.AreaRect.Top Then Exit Sub
                e.Block = True
                Me.outline.Hide()

                With Me.AreaRect
                    ' The bitmap uses AreaRect exactly, not the outline's enlarged box. Unlike the
                    ' region selector, Right and Bottom are not widened by one.
                    Dim bmp As New Bitmap(.Right - .Left, .Bottom - .Top)

                    Using g As Graphics = Graphics.FromImage(bmp)

                        g.CopyFromScreen(New Point(.Left, .Top), New Point(0, 0), New Size(.Right - .Left, .Bottom - .Top))
                        'ENDS MOUSE HOOK
                        Me._KeyboardHook.Dispose()
                        Me._MouseHook.Dispose()

                        ' The hooks are disposed before ProcessCapture runs. The Graphics is
                        ' disposed only after it returns, at the end of the Using.
                        Dim captureResult As CaptureResult = CaptureOutput.ProcessCapture(bmp, Me.Provider, Me.ApiKey, Me.gui_mode, Me.SourceLanguage, Me.TargetLanguage)

                        Me.bmp_image = captureResult.Image
                        Me.translated_text = captureResult.TranslatedText
                        Me.recognized_text = captureResult.RecognizedText

                        ' Captured is raised inside the Using, after the outputs are stored.
                        RaiseEvent Captured()
                    End Using
                End With

            End If
        End If
    End Sub

#End Region

#Region "PROPERTIES"

    ''' <summary>
    ''' Provider, ApiKey and both languages are read only at click time and forwarded to
    ''' ProcessCapture.
    ''' </summary>
    Public Property Provider As Kind

    Public Property ApiKey As String

    ''' <summary>
    ''' Outputs of the last finish. A cancel resets them to Nothing and empty strings from a fresh
    ''' CaptureResult.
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
