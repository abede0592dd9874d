' Shows a single shared progress form over the first open form, translating the message first.
' Before the form is shown, the main form's client area is captured into a PictureBox laid over
' that form, so the window displays a still image while work runs. Hide removes that overlay and
' hides the progress form. Both calls marshal onto the main form's thread and need at least one
' open form, and the helper methods only pass fixed messages to Show.
Imports System.Drawing.Imaging
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Languages
Imports Telvanor.ObjectFactory

Public Class Progress
    'Fields
    Private Shared progressForm As __progressform
    ''' <summary>
    ''' One PictureBox is reused for every snapshot, so Show replaces its image and Hide removes it
    ''' from the form.
    ''' </summary>
    Private Shared snapshotBox As New PictureBox


    Public Shared Sub Hide()
        Application.OpenForms(0).Invoke(Sub()
                                            ' Does nothing if Show never created the progress
                                            ' form.
                                            If (progressForm) IsNot Nothing Then
                                                CType(progressForm, Form).Hide()
                                                Application.OpenForms(0).Controls.Remove(snapshotBox)
                                            End If
                                        End Sub)
    End Sub

    Public Shared Sub Show(tcMessage As String, Optional tlCenterScreen As Boolean = False)
        Application.OpenForms(0).Invoke(Sub()
                                            Dim loTranslator As New Translator()
                                            tcMessage = loTranslator.GetCaption(tcMessage, GlobalInstances.Language)

                                            ' The progress form is created once and reused on
                                            ' later calls.
                                            If (progressForm Is Nothing) Then
                                                progressForm = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_FORMS, CLASSES_FORMS.CLASS_PROGRESS_FORM, Nothing)
                                            End If

                                            If tlCenterScreen Then
                                                CType(progressForm, Form).StartPosition = FormStartPosition.CenterScreen
                                            Else
                                                CType(progressForm, Form).StartPosition = FormStartPosition.CenterParent
                                            End If
                                            progressForm.__Init(tcMessage)

                                            Dim form = Application.OpenForms(0)
                                            Using bmp As New Bitmap(form.Width, form.Height)
                                                ' DrawToBitmap renders the whole window, including
                                                ' borders and title bar, in window coordinates.
                                                form.DrawToBitmap(bmp, New Rectangle(Point.Empty, form.Size))

                                                Dim formLocation As Point = form.PointToScreen(Point.Empty)
                                                ' The client area's offset inside that bitmap is the
                                                ' screen position of the client origin minus the
                                                ' window's position; for example, a window at
                                                ' (100,50) with its client origin at (108,81) gives
                                                ' a rectangle starting at (8,31) with the size of
                                                ' ClientSize.
                                                Dim formRect As New Rectangle(New Point(formLocation.X - form.Bounds.X, formLocation.Y - form.Bounds.Y), form.ClientSize)
                                                Dim formBmp As Bitmap = bmp.Clone(formRect, PixelFormat.Format32bppArgb)


                                                ' The previous snapshot is disposed before it is
                                                ' replaced, and the clone outlives bmp, which Using
                                                ' disposes.
                                                snapshotBox.Image?.Dispose()
                                                snapshotBox.Image = formBmp
                                                snapshotBox.Size = form.Size
                                                snapshotBox.Location = New Point(0, 0)
                                                snapshotBox.SizeMode = PictureBoxSizeMode.AutoSize

                                                form.Controls.Add(snapshotBox)
                                                ' The snapshot is brought to the front so it covers
                                                ' every other control on the form.
                                                snapshotBox.BringToFront()
                                            End Using

                                            CType(progressForm, Form).Show(Application.OpenForms(0))
                                        End Sub)
    End Sub

    Public Shared Sub ShowGettingData(Optional tlCenterScreen As Boolean = False)
        Show("Getting data...", tlCenterScreen)
    End Sub

    Public Shared Sub ShowRecognitionScreenshot(Optional tlCenterScreen As Boolean = False)
        Show("Recognizing screenshot...", tlCenterScreen)
    End Sub

    Public Shared Sub ShowSavingData(Optional tlCenterScreen As Boolean = False)
        Show("Saving data...", tlCenterScreen)
    End Sub

    Public Shared Sub ShowTranslatingText(Optional tlCenterScreen As Boolean = False)
        Show("Translating text...", tlCenterScreen)
    End Sub
End Class
