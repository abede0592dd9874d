''' <summary>
''' Maps each Languages value (Italian, English, Portuguese, Spanish, Romanian, French) to the
''' string from its matching a.t member; any other value returns an empty string.
''' </summary>
Public Class Converter
    Public Shared Function LanguageToTesseractLanguage(ByVal toLanguage As Languages.Languages) As String
        Select Case toLanguage
            Case Telvanor.Languages.Languages.Italian
                Return a.t.eo()
            Case Telvanor.Languages.Languages.English
                Return a.t.ep()
            Case Telvanor.Languages.Languages.Portuguese
                Return a.t.eq()
            Case Telvanor.Languages.Languages.Spanish
                Return a.t.er()
            Case Telvanor.Languages.Languages.Romanian
                Return a.t.es()
            Case Telvanor.Languages.Languages.French
                Return a.t.et()
            Case Else
                Return String.Empty
        End Select
    End Function
End Class
