''' <summary>
''' Licence phase names and licence pages used by the activation wizard (plain values).
''' </summary>
Friend Class Strings
    Friend Class Translate
        Public Const main_infoLicensing_note4_1 As String = "DataExplorer"
        Public Const main_infoLicensing_note4_2 As String = "SnapScan"
        Public Const main_infoLicensing_note4_3 As String = "DAT"
        Public Const infopage_my As String = "https://github.com/pelsavio/telvanor/wiki/Licensing"
        Public Const infopage_all As String = "https://github.com/pelsavio/telvanor/wiki/Licensing"
    End Class
End Class
