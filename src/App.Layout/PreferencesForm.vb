''' <summary>
''' Edits the shared configurator's input directory: loading the form fills the DocServerSettings
''' text box from it, and OK writes the box's text back.
''' </summary>
Public Class PreferencesForm

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Telvanor.Kernel.GlobalInstances.Configurator.InputDirectory = DocServerSettings.txtInputFolder.Text
    End Sub

    Private Sub PreferencesForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Preferences is set up from the same configurator before its input directory is copied
        ' into the text box.
        Preferences.Init(Telvanor.Kernel.GlobalInstances.Configurator)
        DocServerSettings.txtInputFolder.Text = Telvanor.Kernel.GlobalInstances.Configurator.InputDirectory
    End Sub
End Class
