' Stand-in for the Docotic PDF library (not served): the members its callers use, handed on to PdfPig.
Imports System.IO
Imports UglyToad.PdfPig.Content

Namespace BitMiracle.Docotic.Pdf
    Public Class PdfDocument
        Implements IDisposable

        Private ReadOnly _document As UglyToad.PdfPig.PdfDocument

        Public Sub New(toStream As Stream)
            _document = UglyToad.PdfPig.PdfDocument.Open(toStream)
        End Sub

        Public ReadOnly Property Pages As List(Of PdfPage)
            Get
                Return _document.GetPages().Select(Function(p) New PdfPage(p)).ToList()
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            _document.Dispose()
        End Sub
    End Class

    Public Class PdfPage
        Private ReadOnly _page As Page

        Friend Sub New(toPage As Page)
            _page = toPage
        End Sub

        Public Function GetText() As String
            Return _page.Text
        End Function

        Public Function GetImages() As List(Of PdfImage)
            Return _page.GetImages().Select(Function(i) New PdfImage(i)).ToList()
        End Function
    End Class

    Public Class PdfImage
        Private ReadOnly _image As IPdfImage

        Friend Sub New(toImage As IPdfImage)
            _image = toImage
        End Sub

        ''' <summary>
        ''' Writes the image as PNG where PdfPig can decode it, else its raw bytes (e.g. a JPEG).
        ''' </summary>
        Public Sub Save(toStream As Stream)
            Dim laPng As Byte() = Nothing
            If Not _image.TryGetPng(laPng) Then laPng = _image.RawBytes.ToArray()
            toStream.Write(laPng, 0, laPng.Length)
            toStream.Position = 0
        End Sub
    End Class
End Namespace
