' Part of the translation stand-in: registered in the program's .config for "https:", it makes
' each secure request a plain one to the same address, which defaultProxy hands to the stand-in.
Imports System.Net

Public Class PlainRequestCreator
    Implements IWebRequestCreate

    Public Function Create(uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        Return WebRequest.CreateHttp(New UriBuilder(uri) With {.Scheme = Uri.UriSchemeHttp, .Port = -1}.Uri)
    End Function
End Class
