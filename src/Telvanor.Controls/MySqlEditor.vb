' Edits the connection string held by a Configurator. Init loads it with change capture off, and
' each later edit of the text box writes straight back to the configurator, marks the editor dirty
' and raises Changed. Init must run before any edit, because Changes writes through _configurator.
Imports Telvanor.Kernel
Imports Telvanor.Types


Public Class MySqlEditor

    Private _captureEvents As Boolean = True
    Private _configurator As Configurator
    Public Event Changed()

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Calls should be paired with EndUpdate so the three panels resume layout.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        TableLayoutPanel4.SuspendLayout()
        TableLayoutPanel5.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
    End Sub

    Public Overrides Sub EndUpdate()
        TableLayoutPanel4.ResumeLayout()
        TableLayoutPanel5.ResumeLayout()
        TableLayoutPanel1.ResumeLayout()
    End Sub

    Public Sub Init(toConfigurator As Configurator)
        ' _captureEvents stays False while loading, so the Changed handler ignores this Text
        ' assignment and neither writes back nor marks the settings dirty.
        _captureEvents = False
        _configurator = toConfigurator

        txtConnectionString.Text = toConfigurator.ConnectionString

        ' Freshly loaded settings count as unchanged.
        IsDirty = False
        _captureEvents = True
    End Sub

    Public Function IsValid() As Boolean
        ' Only emptiness is checked here, not whether the string is well formed.
        If String.IsNullOrEmpty(txtConnectionString.Text) Then
            MsgBox.Show("FEEDBACK_MYSQLEDITOR_NOCONNSTRING",
                        MessageboxStyle.Error,
                        MessageboxButtonsStyle.Ok,
                        "MESSAGEBOX_GENERIC_CAPTION_ERROR",
                        0)
            Return False
        End If

        Return True
    End Function

    Private Sub Changes() Handles txtConnectionString.Changed
        If Not _captureEvents Then Exit Sub
        _configurator.ConnectionString = txtConnectionString.Text
        IsDirty = True
        RaiseEvent Changed()
    End Sub
End Class
