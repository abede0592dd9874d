<Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
Public Structure MsllHookStruct
    Public Point As Point
    Public MouseData As Integer
End Structure
