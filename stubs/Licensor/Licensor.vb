' Stand-in for the licence server that the program's licence checks talk to; the server cannot
' be had here. Written from the program's callers: every request is refused (NotFound), so every
' licence check stays in force.
Namespace Global.Telvanor.Security
    Public Enum LicenseStatus
        Valid
        Trial
        NotFound
        ErrorConnection
    End Enum

    Public Enum LicenseType
        None
        Free
        Demo
        TELVANOR
        Full
        Evaluation
        Subscription
        Pro
    End Enum

    ''' <summary>
    ''' Stand-in for the licence server, which cannot be reached: every request is refused
    ''' (NotFound), so every licence check stays in force.
    ''' </summary>
    Public Class Licensor
        Public Shared Function ValidateLicense(ByRef toLicenseType As LicenseType, tcAppCode As String) As LicenseStatus
            toLicenseType = LicenseType.None
            Return LicenseStatus.NotFound
        End Function

        Public Shared Function ActivateLicense(tcEmail As String, tcPassword As String, tcKey As String, tcLanguage As String, tcPhase As String) As LicenseStatus
            Return LicenseStatus.NotFound
        End Function

        Public Shared Function GetFreeLicense(tcEmail As String, tcPassword As String, tcLanguage As String, tcPhase As String) As LicenseStatus
            Return LicenseStatus.NotFound
        End Function

        Public Shared Sub SetEmail(tcEmail As String, tcPhase As String)
        End Sub

        Public Shared Sub SetLicenseKey(tcKey As String, tcPhase As String)
        End Sub
    End Class
End Namespace
