''' <summary>
''' Mono has no global hooks, so these hooks listen to the messages of the program's own windows
''' through an IMessageFilter; the capture overlay covers the screen, so it sees every click there.
''' </summary>
Namespace Global.Telvanor.Hid.EventArgs
    Public Class KeyboardHookEventArgs
        Inherits System.EventArgs
        Public Property KeyCode As Keys
    End Class

    Public Class MouseHookEventArgs
        Inherits System.EventArgs
        Public Property Button As MouseButtons
        ''' <summary>
        ''' In screen coordinates.
        ''' </summary>
        Public Property Location As Point
        ''' <summary>
        ''' True keeps the message from the window it was meant for.
        ''' </summary>
        Public Property Block As Boolean
    End Class
End Namespace

Namespace Global.Telvanor.Hid.Hooks
    Public Class KeyboardHook
        Implements IMessageFilter, IDisposable

        Public Event KeyDown As EventHandler(Of EventArgs.KeyboardHookEventArgs)
        Public Event KeyUp As EventHandler(Of EventArgs.KeyboardHookEventArgs)

        Public Sub New()
            Application.AddMessageFilter(Me)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim loKey As Keys = CType(m.WParam.ToInt32(), Keys)
            ' Window messages name Ctrl without its side, which a low-level hook reports.
            If loKey = Keys.ControlKey Then loKey = Keys.LControlKey
            Dim loArgs As New EventArgs.KeyboardHookEventArgs With {.KeyCode = loKey}
            Select Case m.Msg
                Case &H100, &H104
                    RaiseEvent KeyDown(Me, loArgs)
                Case &H101, &H105
                    RaiseEvent KeyUp(Me, loArgs)
            End Select
            Return False
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Application.RemoveMessageFilter(Me)
        End Sub
    End Class

    Public Class MouseHook
        Implements IMessageFilter, IDisposable

        Public Event MouseDown As EventHandler(Of EventArgs.MouseHookEventArgs)
        Public Event MouseMove As EventHandler(Of EventArgs.MouseHookEventArgs)
        Public Event MouseUp As EventHandler(Of EventArgs.MouseHookEventArgs)

        Public Sub New()
            Application.AddMessageFilter(Me)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim loButton As MouseButtons = MouseButtons.None
            Select Case m.Msg
                Case &H200
                Case &H201, &H202
                    loButton = MouseButtons.Left
                Case &H204, &H205
                    loButton = MouseButtons.Right
                Case &H207, &H208
                    loButton = MouseButtons.Middle
                Case Else
                    Return False
            End Select
            ' lParam holds the client point as two signed 16-bit values.
            Dim lnParam As Long = m.LParam.ToInt64()
            Dim loPoint As New Point(CInt(lnParam And &HFFFF) - If((lnParam And &H8000) <> 0, &H10000, 0),
                                     CInt((lnParam >> 16) And &HFFFF) - If((lnParam And &H80000000L) <> 0, &H10000, 0))
            Dim loControl As Control = Control.FromHandle(m.HWnd)
            Dim loArgs As New EventArgs.MouseHookEventArgs With {
                .Button = loButton,
                .Location = If(loControl Is Nothing, Control.MousePosition, loControl.PointToScreen(loPoint))
            }
            Select Case m.Msg
                Case &H200
                    RaiseEvent MouseMove(Me, loArgs)
                Case &H201, &H204, &H207
                    RaiseEvent MouseDown(Me, loArgs)
                Case Else
                    RaiseEvent MouseUp(Me, loArgs)
            End Select
            Return loArgs.Block
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Application.RemoveMessageFilter(Me)
        End Sub
    End Class
End Namespace
