' Shows a translated modal message dialog built by the object factory, plays a system sound that
' matches its style, and returns the button the user chose.
Imports System.Media
Imports Telvanor.Languages
Imports Telvanor.ObjectFactory
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Types

Public Class MsgBox
    ''' <summary>
    ''' Warning, Info, Question and Error each map to a sound; any other style plays nothing.
    ''' </summary>
    Private Shared Sub SetSound(toMessageboxStyle As MessageboxStyle)
        Select Case toMessageboxStyle
            Case MessageboxStyle.Warning
                SystemSounds.Exclamation.Play()
            Case MessageboxStyle.Info, MessageboxStyle.Question
                SystemSounds.Asterisk.Play()
            Case MessageboxStyle.[Error]
                SystemSounds.Beep.Play()
        End Select
    End Sub

    Public Shared Function Show(tcMessage As String, toMessageboxStyle As MessageboxStyle, toMessageboxButtonsStyle As MessageboxButtonsStyle, tcTitle As String, Optional tnExtraHeight As Integer = 0) As DialogResult
        Dim loTranslator As New Translator()
        tcMessage = loTranslator.GetCaption(tcMessage, GlobalInstances.Language)
        tcTitle = loTranslator.GetCaption(tcTitle, GlobalInstances.Language)

        Dim loMessageboxForm As __messageboxform = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_FORMS, CLASSES_FORMS.CLASS_MESSAGEBOX_FORM, Nothing)
        loMessageboxForm.__Init(tcMessage, toMessageboxStyle, toMessageboxButtonsStyle, tcTitle)

        ' The extra height is added after __Init has set up the form, and the dialog is disposed
        ' as soon as it closes, so only its result is kept.
        With CType(loMessageboxForm, Form)
            .Height += tnExtraHeight
            .TopMost = True
            SetSound(toMessageboxStyle)

            Dim loResult As DialogResult = .ShowDialog()
            .Dispose()

            Return loResult
        End With

    End Function
End Class
