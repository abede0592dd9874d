Namespace Global.App.Strings
    ''' <summary>
    ''' Plain texts for the logs and the start module.
    ''' </summary>
    Public Class StringTable
        Public Shared Function GetString08() As String
            Return Environment.NewLine
        End Function

        Public Shared Function GetString16() As String
            Return Environment.NewLine
        End Function

        Public Shared Function GetString51() As String
            Return "MagnifierForm"
        End Function

        Public Shared Function GetString66() As String
            Return "Information"
        End Function

        Public Shared Function GetString67() As String
            Return "System.Environment"
        End Function

        Public Shared Function GetString68() As String
            Return "Telvanor.Logs.Screenshots"
        End Function

        Public Shared Function GetString69() As String
            Return "System.Windows.Forms"
        End Function

        Public Shared Function GetString183() As String
            Return "Source: "
        End Function

        Public Shared Function GetString184() As String
            Return "Message: "
        End Function

        Public Shared Function GetString185() As String
            Return "Stack trace: "
        End Function

        Public Shared Function GetString186() As String
            Return "Inner exception: "
        End Function

        Public Shared Function GetString187() As String
            Return "The application is already running."
        End Function
    End Class
End Namespace
