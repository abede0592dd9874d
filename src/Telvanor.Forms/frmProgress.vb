Imports Telvanor.Reflection.Reflection.Telvanor.Forms

''' <summary>
''' Progress window that Progress creates once and shows again; hiding never disposes it.
''' </summary>
Public Class frmProgress
    Implements __progressform

    Public Sub __Init(tcMessage As String) Implements __progressform.__Init
        lblMessage.Text = tcMessage
    End Sub
End Class
