Public Class MouseGlobalHook
    Private Const WH_MOUSE = 7
    Private Const HC_ACTION = 0

    Public Shared Event Mouse_Left_DoubleClick(ByVal ptLocat As Point)
    Public Shared Event Mouse_Left_Down(ByVal ptLocat As Point)
    Public Shared Event Mouse_Left_Up(ByVal ptLocat As Point)
    Public Shared Event Mouse_Middle_DoubleClick(ByVal ptLocat As Point)
    Public Shared Event Mouse_Middle_Down(ByVal ptLocat As Point)
    Public Shared Event Mouse_Middle_Up(ByVal ptLocat As Point)
    Public Shared Event Mouse_Move(ByVal ptLocat As Point)
    Public Shared Event Mouse_Right_DoubleClick(ByVal ptLocat As Point)
    Public Shared Event Mouse_Right_Down(ByVal ptLocat As Point)
    Public Shared Event Mouse_Right_Up(ByVal ptLocat As Point)
    Public Shared Event Mouse_Wheel(ByVal ptLocat As Point, ByVal Direction As Wheel_Direction)


    Const WM_MOUSEMOVE = &H200
    Const WM_MOUSEWHEEL = &H20A

    Const WM_LBUTTONDBLCLK = &H203
    Friend Const WM_LBUTTONDOWN = &H201
    Const WM_LBUTTONUP = &H202
    Const WM_MBUTTONDBLCLK = &H209
    Friend Const WM_MBUTTONDOWN = &H207
    Const WM_MBUTTONUP = &H208
    Private Const WM_RBUTTONDBLCLK = &H206
    Friend Const WM_RBUTTONDOWN = &H204
    Const WM_RBUTTONUP = &H205
    Public Delegate Function CallBack(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As MsllHookStruct) As IntPtr
    ''' <summary>
    ''' Starts as True, so events are raised as soon as a hook is installed; CanTrack(False)
    ''' silences them without removing the hook.
    ''' </summary>
    Private Shared mState As Boolean = True

    Private mThis As CallBack
    ''' <summary>
    ''' Shared across instances, so constructing a second instance overwrites the handle
    ''' CallNextHookEx receives.
    ''' </summary>
    Private Shared mHook As Integer = 0

    <Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="CallNextHookEx")> _
    Private Shared Function CallNextHookEx(ByVal int32HookID As IntPtr, ByVal code As Integer, ByVal wParam As IntPtr, ByVal lParam As MsllHookStruct) As IntPtr
    End Function

    <Runtime.InteropServices.DllImportAttribute("kernel32.dll")>
    Public Shared Function GetCurrentThreadId() As UInteger
    End Function

    <Runtime.InteropServices.DllImportAttribute("User32.dll")>
    Public Shared Function SetWindowsHookEx(ByVal idHook As Integer, ByVal HookProc As CallBack, ByVal hInstance As IntPtr, ByVal wParam As Integer) As Integer
    End Function

    <Runtime.InteropServices.DllImportAttribute("User32.dll")>
    Public Shared Function UnhookWindowsHookEx(ByVal idHook As Integer) As Boolean
    End Function

    Public Sub New()
        ' The delegate is held in a field so it stays reachable while native code can still call
        ' it.
        mThis = New CallBack(AddressOf MouseHookProc)
        ' A WH_MOUSE hook with this thread ID sees only mouse messages for windows of the
        ' constructing thread, so construct this on the UI thread.
        mHook = SetWindowsHookEx(WH_MOUSE, mThis, IntPtr.Zero, GetCurrentThreadId())
    End Sub

    Shared Function MouseHookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, lParam As MsllHookStruct) As IntPtr
        ' Only HC_ACTION codes are examined; any other code goes straight to the next hook.
        If nCode = HC_ACTION And mState = True Then
            Select Case CInt(wParam)
                Case WM_MOUSEMOVE
                    RaiseEvent Mouse_Move(lParam.Point)
                Case WM_LBUTTONDOWN
                    RaiseEvent Mouse_Left_Down(lParam.Point)
                Case WM_LBUTTONUP
                    RaiseEvent Mouse_Left_Up(lParam.Point)
                Case WM_LBUTTONDBLCLK
                    RaiseEvent Mouse_Left_DoubleClick(lParam.Point)
                Case WM_RBUTTONDOWN
                    RaiseEvent Mouse_Right_Down(lParam.Point)
                Case WM_RBUTTONUP
                    RaiseEvent Mouse_Right_Up(lParam.Point)
                Case WM_RBUTTONDBLCLK
                    RaiseEvent Mouse_Right_DoubleClick(lParam.Point)
                Case WM_MBUTTONDOWN
                    RaiseEvent Mouse_Middle_Down(lParam.Point)
                Case WM_MBUTTONUP
                    RaiseEvent Mouse_Middle_Up(lParam.Point)
                Case WM_MBUTTONDBLCLK
                    RaiseEvent Mouse_Middle_DoubleClick(lParam.Point)
                Case WM_MOUSEWHEEL
                    Dim _Direction As Wheel_Direction
                    ' A negative MouseData counts as WheelDown; zero or positive counts as
                    ' WheelUp.
                    If lParam.MouseData < 0 Then
                        _Direction = Wheel_Direction.WheelDown
                    Else
                        _Direction = Wheel_Direction.WheelUp
                    End If
                    RaiseEvent Mouse_Wheel(lParam.Point, _Direction)
            End Select
        End If
        ' Runs on every path, including when tracking is off, so later hooks in the chain still
        ' receive the message.
        Return CallNextHookEx(mHook, nCode, wParam, lParam)
    End Function

    Enum Wheel_Direction
        WheelUp
        WheelDown
    End Enum

    ''' <summary>
    ''' Only toggles event raising; the hook itself stays installed.
    ''' </summary>
    Public Sub CanTrack(ByVal tlEnabled As Boolean)
        mState = tlEnabled
    End Sub
End Class
