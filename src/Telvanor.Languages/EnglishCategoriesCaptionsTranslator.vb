' Maps a CategoriesCaptions value to its English caption by picking one of the C_ string constants
' in a Select Case; the class holds no state, so Translate can be called in any order.
Option Explicit On
Option Strict On
Option Infer Off

Public Class EnglishCategoriesCaptionsTranslator

  Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String

    ' Each case that does not throw assigns this, so the Return below never reads an unset value.
    Dim categoryCaption As String
    Select Case toType

      Case CategoriesCaptions.DocumentCategories
        categoryCaption = C_DOCUMENT_CATEGORIES

      Case CategoriesCaptions.Basic
        categoryCaption = C_BASIC

      Case CategoriesCaptions.Contract
        categoryCaption = C_CONTRACT

      Case CategoriesCaptions.Invoice
        categoryCaption = C_INVOICE

      Case CategoriesCaptions.System
        categoryCaption = C_SYSTEM

      Case CategoriesCaptions.Archive
        categoryCaption = C_ARCHIVE

      Case CategoriesCaptions.Software
        categoryCaption = C_SOFTWARE

      Case CategoriesCaptions.Cache
        categoryCaption = C_CACHE

      ' Unlisted values throw a plain Exception; each new CategoriesCaptions member needs a case
      ' here.
      Case Else
        Throw New Exception(C_CATEGORY_CAPTION_NOT_IMPLEMENTED)

    End Select

    Return categoryCaption

  End Function

End Class
