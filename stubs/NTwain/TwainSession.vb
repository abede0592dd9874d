' Stand-in for the NTwain scanner library (not served): a plain session type, written from its callers.
Namespace NTwain
    Public Class TwainSession
    End Class
End Namespace
