' Edits the LibreOffice and ImageMagick install folders held by a Configurator. Init copies the
' configurator's two paths into text fields and, for an empty field, puts in a default install
' folder when a probe file exists there. After that, each edit is written straight back into the
' same configurator, sets IsDirty and raises Changed. IsValid checks that both fields are filled
' and that python.exe and convert.exe exist under them. Init must run before the fields are
' edited, because the handlers write through the configurator it stores.
#Region " Option "

Imports System.IO
Imports Telvanor.Kernel

#End Region

Public Class ThirdPartySoftwareEditor
    Inherits TelvanorControl

#Region " Fields "

    ''' <summary>
    ''' Guards the change handlers. While it is False, text set by code is not written back, does
    ''' not mark the control dirty and raises no Changed.
    ''' </summary>
    Private _isEnabled As Boolean = True
    Private _Configuration As Configurator
    ''' <summary>
    ''' Shadows any inherited Changed event, so handlers bound through this type only hear field
    ''' edits made while _isEnabled is True.
    ''' </summary>
    Public Shadows Event Changed()

#End Region

#Region " Construct "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Properties "
    ''' <summary>
    ''' Suspends layout on three panels. Each call should be paired with EndUpdate, which resumes
    ''' them in the same order.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        TableLayoutPanel6.SuspendLayout()
        TableLayoutPanel7.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
    End Sub
    Public Overrides Sub EndUpdate()
        TableLayoutPanel6.ResumeLayout()
        TableLayoutPanel7.ResumeLayout()
        TableLayoutPanel1.ResumeLayout()

    End Sub

#End Region

#Region " Methods "


    Public Function GetImageMagick() As String
        Return txtImageMagick.Text
    End Function

    Public Function GetLibreOffice() As String
        Return txtLibreOffice.Text
    End Function

    Public Sub Init(toConfigurator As Configurator)

        ' Turned off so that loading the stored values does not echo back into the configurator or
        ' flag a change.
        _isEnabled = False
        _Configuration = toConfigurator
        txtLibreOffice.Text = toConfigurator.LibreOffice
        txtImageMagick.Text = toConfigurator.ImageMagick
        ' Cleared after loading, so a freshly loaded control starts clean.
        IsDirty = False
        _isEnabled = True


        ' Runs after _isEnabled is True again. A default filled in here goes through the handlers,
        ' so it is saved and the control is marked dirty.
        If String.IsNullOrEmpty(txtLibreOffice.Text) Then
            Try

                Dim filePath As String = "C:\Program Files\LibreOffice\program"
                If IO.File.Exists(filePath) Then
                    txtLibreOffice.Text = "C:\Program Files\LibreOffice"

                End If
            Catch ex As Exception
                GlobalInstances.Logger.__Write("Init libre office", MessageType.Failure)
            End Try
        End If

        If String.IsNullOrEmpty(txtImageMagick.Text) Then
            Try

                Dim filePath As String = "C:\Program Files\ImageMagick-7.0.10-Q16-HDRI\convert.exe"
                If IO.File.Exists(filePath) Then
                    txtImageMagick.Text = "C:\Program Files\ImageMagick-7.0.10-Q16-HDRI\"

                End If
            Catch ex As Exception
                GlobalInstances.Logger.__Write("Init ImageMagick", MessageType.Failure)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failing check. When tlIsSilent is True, it returns False without showing
    ''' any message.
    ''' </summary>
    Public Function IsValid(Optional tlIsSilent As Boolean = False) As Boolean

        If String.IsNullOrEmpty(txtLibreOffice.Text) Then
            If Not tlIsSilent Then
                MsgBox.Show("É necessario inserire un valore in libreOffice", Types.MessageboxStyle.Warning, Types.MessageboxButtonsStyle.OK, "")

            End If
            Return False

        End If
        If String.IsNullOrEmpty(txtImageMagick.Text) Then
            If Not tlIsSilent Then
                MsgBox.Show("É necessario inserire un valore in ImageMagick", Types.MessageboxStyle.Warning, Types.MessageboxButtonsStyle.OK, "")
            End If
            Return False
        End If

        ' Tries both a combined path and a plain concatenation, so a folder given with or without
        ' a trailing backslash passes.
        If Not IO.File.Exists(IO.Path.Combine(txtLibreOffice.Text, "program\python.exe")) And Not IO.File.Exists(txtLibreOffice.Text & "\program\python.exe") Then
            If Not tlIsSilent Then
                MsgBox.Show("É necessario inserire un valore in libreOffice", Types.MessageboxStyle.Warning, Types.MessageboxButtonsStyle.OK, "")

            End If
            Return False
        End If
        If Not IO.File.Exists(IO.Path.Combine(txtImageMagick.Text, "convert.exe")) And Not IO.File.Exists(txtImageMagick.Text & "\convert.exe") Then
            If Not tlIsSilent Then
                MsgBox.Show("É necessario inserire un valore in ImageMagick", Types.MessageboxStyle.Warning, Types.MessageboxButtonsStyle.OK, "")
            End If
            Return False
        End If


        Return True
    End Function

#End Region

#Region "Handlers"

    Private Sub txtImageMagick_Changed(sender As Object, e As EventArgs) Handles txtImageMagick.Changed
        If _isEnabled Then

            _Configuration.ImageMagick = txtImageMagick.Text

            IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub txtLibreOffice_Changed(sender As Object, e As EventArgs) Handles txtLibreOffice.Changed
        If _isEnabled Then

            ' Forces the path to end in LibreOffice. For example, "C:\Tools" becomes
            ' "C:\Tools\LibreOffice". If this assignment raises Changed again, the new text
            ' already ends in LibreOffice, so the second pass only saves the value.
            If Not txtLibreOffice.text.EndsWith("LibreOffice") Then
                txtLibreOffice.text = IO.Path.Combine(txtLibreOffice.Text, "LibreOffice")

            End If

            _Configuration.LibreOffice = txtLibreOffice.Text

            IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

#End Region

End Class
