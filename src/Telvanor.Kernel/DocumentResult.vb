''' <summary>
''' Holds a Single confidence value and a string of data as public fields.
''' </summary>
Public Class DocumentResult
    Public Confidence As Single
    Public Data As String
End Class
