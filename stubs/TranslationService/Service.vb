' Stand-in for the outside translation web service that LanguageTranslator (007) calls. The
' program reaches it through the defaultProxy setting of its .config, so every request arrives
' here with its full address. The request is read and the reply shaped with 007's own
' LocalizedText at run time; those texts are never written to a file or printed. The translation
' is plain: the text marked with the target language, e.g. "[de] Hello".
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Web
Imports System.Web.Script.Serialization
Imports Microsoft.VisualBasic.CompilerServices

Public Module Service
    Public Const DefaultPort As Integer = 18080

    Public Sub Main(args() As String)
        Dim lnPort As Integer = If(args.Length > 0, CInt(args(0)), DefaultPort)
        Start(lnPort)
        Console.WriteLine($"Translation stand-in on 127.0.0.1:{lnPort}; reply readable by the translator: {ReplyIsReadable()}")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens on 127.0.0.1 on a background thread.
    ''' </summary>
    Public Sub Start(tnPort As Integer)
        Dim loListener As New TcpListener(IPAddress.Loopback, tnPort)
        loListener.Start()
        Dim loThread As New Thread(Sub()
                                       Do
                                           Dim loClient As TcpClient = loListener.AcceptTcpClient()
                                           ThreadPool.QueueUserWorkItem(Sub() Serve(loClient))
                                       Loop
                                   End Sub) With {.IsBackground = True}
        loThread.Start()
    End Sub

    Private Function Segment(tnIndex As Integer) As String
        Dim loType As Type = GetType(Telvanor.Translator.LanguageTranslator).Assembly.GetType("App.Text.LocalizedText")
        Return CStr(loType.GetMethod("GetTextSegment" & tnIndex).Invoke(Nothing, Nothing))
    End Function

    Private Sub Serve(toClient As TcpClient)
        Using toClient
            Dim loStream As NetworkStream = toClient.GetStream()
            Dim loReader As New StreamReader(loStream, Encoding.ASCII)
            Dim lsRequest() As String = (loReader.ReadLine() & "  ").Split(" "c)
            Do While Not String.IsNullOrEmpty(loReader.ReadLine())
            Loop
            Dim lnStatus As Integer = 404
            Dim lcBody As String = String.Empty
            Dim lcText As String = Nothing, lcTarget As String = Nothing
            If ReadRequest(lsRequest(1), lcText, lcTarget) Then
                lnStatus = 200
                lcBody = Reply($"[{lcTarget}] {lcText}")
            End If
            Dim lbBody() As Byte = Encoding.UTF8.GetBytes(lcBody)
            Dim lbHead() As Byte = Encoding.ASCII.GetBytes($"HTTP/1.1 {lnStatus} {If(lnStatus = 200, "OK", "Error")}{vbCrLf}Content-Type: application/json; charset=utf-8{vbCrLf}Content-Length: {lbBody.Length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}")
            loStream.Write(lbHead, 0, lbHead.Length)
            loStream.Write(lbBody, 0, lbBody.Length)
            Console.WriteLine($"{lsRequest(0)} -> {lnStatus}")
        End Using
    End Sub

    ''' <summary>
    ''' Splits the address the translator builds (segments 0-2 around the text and the two
    ''' languages), compared in the form System.Uri gives it, without its scheme.
    ''' </summary>
    Private Function ReadRequest(tcUrl As String, ByRef tcText As String, ByRef tcTarget As String) As Boolean
        Try
            Dim lcProbe As String = New Uri(Segment(0) & "Q1Q" & Segment(1) & "Q2Q" & Segment(2) & "Q3Q").AbsoluteUri
            Dim lcUrl As String = New Uri(tcUrl).AbsoluteUri
            lcProbe = lcProbe.Substring(lcProbe.IndexOf("://"))
            lcUrl = lcUrl.Substring(lcUrl.IndexOf("://"))
            Dim lcHead As String = lcProbe.Substring(0, lcProbe.IndexOf("Q1Q"))
            Dim lcSep1 As String = Split(Split(lcProbe, "Q1Q")(1), "Q2Q")(0)
            Dim lcSep2 As String = Split(Split(lcProbe, "Q2Q")(1), "Q3Q")(0)
            If Not lcUrl.StartsWith(lcHead) Then Return False
            Dim lcRest As String = lcUrl.Substring(lcHead.Length)
            tcText = HttpUtility.UrlDecode(lcRest.Substring(0, lcRest.IndexOf(lcSep1)))
            lcRest = lcRest.Substring(lcRest.IndexOf(lcSep1) + lcSep1.Length)
            lcRest = lcRest.Substring(lcRest.IndexOf(lcSep2) + lcSep2.Length)
            tcTarget = New String(lcRest.TakeWhile(AddressOf Char.IsLetter).ToArray())
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Reply(tcTranslation As String) As String
        Dim loInner As New Dictionary(Of String, Object) From {{Segment(5), tcTranslation}}
        Return New JavaScriptSerializer().Serialize(New Dictionary(Of String, Object) From {{Segment(4), loInner}})
    End Function

    ''' <summary>
    ''' Reads a reply the way the translator does; False when its shape cannot serve.
    ''' </summary>
    Private Function ReplyIsReadable() As Boolean
        Try
            Dim loReply = CType(New JavaScriptSerializer().DeserializeObject(Reply("x")), Dictionary(Of String, Object))
            Return NewLateBinding.LateGet(CType(loReply(Segment(4)), Dictionary(Of String, Object))(Segment(5)), Nothing, Segment(6), New Object() {}, Nothing, Nothing, Nothing) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
