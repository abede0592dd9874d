''' <summary>
''' Maps a CategoriesCaptions value to its caption text, which it reads from the shared
''' Texts.Instance object. Each listed enum value has its own Texts method, so adding a category
''' means adding both a Case here and a matching Texts method.
''' </summary>
Public Class RussianCategoriesCaptionsTranslator
  Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String
    Select Case toType
      Case CategoriesCaptions.DocumentCategories
        Return Texts.Instance.DocumentCategoriesCaption()
      Case CategoriesCaptions.Basic
        Return Texts.Instance.BasicCaption()
      Case CategoriesCaptions.Contract
        Return Texts.Instance.ContractCaption()
      Case CategoriesCaptions.Invoice
        Return Texts.Instance.InvoiceCaption()
      Case CategoriesCaptions.Cache
        Return Texts.Instance.CacheCaption()
      Case CategoriesCaptions.System
        Return Texts.Instance.SystemCaption()
      Case CategoriesCaptions.Archive
        Return Texts.Instance.ArchiveCaption()
      Case CategoriesCaptions.Software
        Return Texts.Instance.SoftwareCaption()
      ' Any value not listed above lands here, such as an integer cast to the enum, and the
      ' exception message is also read from Texts.Instance.
      Case Else
        Throw New Exception(Texts.Instance.UnknownValueMessage())
    End Select
  End Function
End Class
