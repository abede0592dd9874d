Imports NTwain
Imports Telvanor.Kernel

Namespace Global.Telvanor.Twain

    ''' <summary>
    ''' NonModal scans with the device's own dialog, Custom with the wizard's controls only.
    ''' </summary>
    Public Enum TwainGuiType
        NonModal
        Custom
    End Enum

    ''' <summary>
    ''' Scans pages through the TWAIN session of GlobalInstances; every page arrives as PageScanned,
    ''' possibly on the device's thread.
    ''' </summary>
    Public Class TwainScanner
        Implements IDisposable

        Public Event PageScanned(ByVal toImage As Image)

        Private _Owner As Form
        Private WithEvents _Session As TwainSession

        Public Property TwainGuiType As TwainGuiType = TwainGuiType.NonModal
        Public ReadOnly Property DefaultTwainSource As DataSource

        ''' <summary>
        ''' Opens the session; the source named tcSourceName is chosen, else the first one.
        ''' </summary>
        Public Sub New(ByVal toOwner As Form, ByVal tcSourceName As String)
            _Owner = toOwner
            If GlobalInstances.TwainSession Is Nothing Then
                GlobalInstances.TwainSession = New TwainSession()
                GlobalInstances.TwainSession.Open()
            End If
            _Session = GlobalInstances.TwainSession
            _DefaultTwainSource = If(Sources.FirstOrDefault(Function(s) s.Name = tcSourceName), Sources.FirstOrDefault())
        End Sub

        Public ReadOnly Property Sources As IEnumerable(Of DataSource)
            Get
                Return _Session.GetSources()
            End Get
        End Property

        Public Sub SetSource(ByVal toSource As DataSource)
            _DefaultTwainSource = toSource
        End Sub

        Public Sub StartScan()
            DefaultTwainSource.Enable(TwainGuiType = TwainGuiType.NonModal, _Owner.Handle)
        End Sub

        Private Sub Session_DataTransferred(ByVal sender As Object, ByVal e As DataTransferredEventArgs) Handles _Session.DataTransferred
            RaiseEvent PageScanned(e.Image)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _Session Is Nothing Then Return
            _Session.Close()
            _Session = Nothing
            GlobalInstances.TwainSession = Nothing
        End Sub

    End Class

End Namespace
