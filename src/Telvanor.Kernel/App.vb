Imports System.Reflection
Imports Telvanor.Reflection.Reflection.Telvanor.Kernel

''' <summary>
''' The role the program runs in: the first command-line argument names an AppType (Client when
''' there is none or it names no role).
''' </summary>
Public Class App
    Implements __app

    Public Shared AppTypeName As String = Environment.GetCommandLineArgs().Skip(1).FirstOrDefault()

    Public Shared Function GetAppType() As AppType
        Dim loType As AppType
        If [Enum].TryParse(AppTypeName, True, loType) AndAlso [Enum].IsDefined(GetType(AppType), loType) Then Return loType
        Return AppType.Client
    End Function

    Public Shared Function GetVersion() As String
        Return Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Function

    Public Function __GetAppTypeToString() As String Implements __app.__GetAppTypeToString
        Return GetAppType().ToString()
    End Function

    Public Function __GetAppVersionToString() As String Implements __app.__GetAppVersionToString
        Return GetVersion()
    End Function
End Class
