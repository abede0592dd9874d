Partial Public Class Configurator
    ''' <summary>
    ''' Validates the licence now and then once a minute through the timer.
    ''' </summary>
    Private Sub CheckLicense()
        _LicenseTimer.Enabled = True
        If Not _LicenseValidator.IsBusy Then _LicenseValidator.RunWorkerAsync()
    End Sub
End Class
