' Holds one capture's outcome: the image plus recognized and translated text. The parameterless
' constructor gives Nothing and empty strings, which cancellations use.
Imports System.Drawing

Public Class CaptureResult
    Public RecognizedText As String = String.Empty
    Public Image As Image = Nothing
    Public TranslatedText As String = String.Empty
    Public Sub New(toImage As Image, tcTranslatedText As String, tcText As String)
        Me.Image = toImage
        Me.TranslatedText = tcTranslatedText
        Me.RecognizedText = tcText
    End Sub

    Public Sub New()
    End Sub
End Class
