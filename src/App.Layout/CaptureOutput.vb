Imports Telvanor.Types

''' <summary>
''' Recognizes the text of a capture and translates it.
''' </summary>
Public Class CaptureOutput

    ''' <summary>
    ''' Provider and ApiKey are taken as the selectors pass them; the one translator needs neither.
    ''' </summary>
    Public Shared Function ProcessCapture(toImage As Bitmap, toProvider As Kind, tcApiKey As String, tlGuiMode As Boolean, toSource As TranslatorLanguages, toTarget As TranslatorLanguages) As CaptureResult
        ' TranslatorLanguages and Languages list their common languages in the same order.
        Dim lcText As String = Startup.Executor.RecognizeScreenshot(toImage, Global.Telvanor.Kernel.Converter.LanguageToTesseractLanguage(CType(toSource, Global.Telvanor.Languages.Languages)))
        Dim lcTranslated As String = Global.Telvanor.Translator.LanguageTranslator.Translate(lcText, toSource, toTarget)
        Return New CaptureResult(toImage, lcTranslated, lcText)
    End Function
End Class
