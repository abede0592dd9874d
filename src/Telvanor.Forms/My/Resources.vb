''' <summary>
''' Product and licence captions (caption keys for the translator) and licence links; plain values.
''' </summary>
Namespace My.Resources
    Friend Module Resources
        Friend Const Alpha As String = "Alpha"
        Friend Const Beta As String = "Beta"
        Friend Const Beta4 As String = "Beta4"
        Friend Const Release As String = "Release"
        Friend Const FreeVersion As String = "Free version"
        Friend Const FullVer As String = "Full version"
        Friend Const Evaluation As String = "Evaluation version"
        Friend Const KryptonLicensingPage As String = "https://github.com/pelsavio/telvanor/wiki/Licensing"
        Friend Const KryptonLicensingFaq As String = "https://github.com/pelsavio/telvanor/wiki/FAQ"
        Friend Const KryptonLinkToLicenseCheck As String = "https://github.com/pelsavio/telvanor/wiki/Licensing"
        Friend Const KryptonLinkToWebsite As String = "https://github.com/pelsavio/telvanor"
    End Module
End Namespace
