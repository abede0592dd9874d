' Stand-in for the NTwain scanner library (not served), written from its callers: a session with
' one data source, a generated scanner whose scan yields one page image with its page number.
Namespace NTwain
    Public Class TwainSession
        Public Event DataTransferred(ByVal sender As Object, ByVal e As DataTransferredEventArgs)

        Private _Sources As New List(Of DataSource)

        Public Sub Open()
            _Sources = New List(Of DataSource) From {New DataSource(Me, 1, "Generated page scanner")}
        End Sub

        Public Function GetSources() As IEnumerable(Of DataSource)
            Return _Sources
        End Function

        Public Sub Close()
            _Sources.Clear()
        End Sub

        Friend Sub Transfer(ByVal toPage As Image)
            RaiseEvent DataTransferred(Me, New DataTransferredEventArgs With {.Image = toPage})
        End Sub
    End Class

    Public Class DataSource
        Private _Session As TwainSession
        Private _Pages As Integer

        Public ReadOnly Property Id As Integer
        Public ReadOnly Property Name As String

        Friend Sub New(ByVal toSession As TwainSession, ByVal tnId As Integer, ByVal tcName As String)
            _Session = toSession
            Id = tnId
            Name = tcName
        End Sub

        ''' <summary>
        ''' Starts a scan; the device has no dialog of its own, so tlShowUI and the parent window
        ''' change nothing. The page arrives from the device's thread through DataTransferred.
        ''' </summary>
        Public Sub Enable(ByVal tlShowUI As Boolean, ByVal toWindow As IntPtr)
            _Pages += 1
            Dim lnPage As Integer = _Pages
            System.Threading.Tasks.Task.Run(Sub()
                                                Dim loPage As New Bitmap(620, 877)
                                                Using loGraphics As Graphics = Graphics.FromImage(loPage)
                                                    loGraphics.Clear(Color.White)
                                                    Using loFont As New Font(FontFamily.GenericSansSerif, 28)
                                                        loGraphics.DrawString("Scanned page " & lnPage, loFont, Brushes.Black, 60, 80)
                                                    End Using
                                                End Using
                                                _Session.Transfer(loPage)
                                            End Sub)
        End Sub
    End Class

    Public Class DataTransferredEventArgs
        Inherits EventArgs

        Public Property Image As Image
    End Class
End Namespace
