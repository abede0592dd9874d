Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates

Namespace Global.Telvanor.Signer

    ''' <summary>
    ''' Signs content with a certificate of the current user's personal store.
    ''' </summary>
    Public Class Signer

        ''' <summary>
        ''' Returns the detached PKCS#7 signature of taContent made with the certificate whose
        ''' serial number is tcSerialNumber, or Nothing when there is no such certificate or
        ''' signing fails.
        ''' </summary>
        Public Function SignFile(taContent As Byte(), tcSerialNumber As String) As Byte()
            Try
                Dim loStore As New X509Store(StoreName.My, StoreLocation.CurrentUser)
                loStore.Open(OpenFlags.ReadOnly)
                Dim loFound As X509Certificate2Collection = loStore.Certificates.Find(X509FindType.FindBySerialNumber, tcSerialNumber, False)
                loStore.Close()
                If loFound.Count = 0 OrElse Not loFound(0).HasPrivateKey Then Return Nothing

                Dim loCms As New SignedCms(New ContentInfo(taContent), True)
                loCms.ComputeSignature(New CmsSigner(loFound(0)))
                Return loCms.Encode()
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
