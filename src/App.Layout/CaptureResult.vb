Imports System.Drawing

''' <summary>
''' Holds one capture's image and texts. The empty constructor gives Nothing and empty strings,
''' which the cancel paths use to reset outputs.
''' </summary>
Public Class CaptureResult
    Public RecognizedText As String = String.Empty
    Public Image As Image = Nothing
    Public TranslatedText As String = String.Empty
    Public Sub New(_img As Image, _translatedText As String, _text As String)
        Me.Image = _img
        Me.TranslatedText = _translatedText
        Me.RecognizedText = _text
    End Sub

    Public Sub New()
    End Sub
End Class
