Option Explicit On
Option Strict On
Option Infer Off

''' <summary>
''' Maps each CategoriesCaptions value to a German caption through one Select Case, reading
''' C_GERMAN_ constants for most members but the same unprefixed C_BASIC, C_SYSTEM and C_SOFTWARE
''' constants as the English categories translator, so those three captions are identical in both
''' languages, while unlisted values raise the shared C_CATEGORY_CAPTION_NOT_IMPLEMENTED message.
''' </summary>
Public Class GermanCategoriesCaptionsTranslator

  ''' <summary>
  ''' Returns the German caption for toType.
  ''' </summary>
  Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String

    Dim categoryCaption As String
    Select Case toType

      Case CategoriesCaptions.DocumentCategories
        categoryCaption = C_GERMAN_DOCUMENT_CATEGORIES

      Case CategoriesCaptions.Basic
        categoryCaption = C_BASIC

      Case CategoriesCaptions.Contract
        categoryCaption = C_GERMAN_CONTRACT

      Case CategoriesCaptions.Invoice
        categoryCaption = C_GERMAN_INVOICE

      Case CategoriesCaptions.Cache
        categoryCaption = C_GERMAN_CACHE

      Case CategoriesCaptions.System
        categoryCaption = C_SYSTEM

      Case CategoriesCaptions.Archive
        categoryCaption = C_GERMAN_ARCHIVE

      Case CategoriesCaptions.Software
        categoryCaption = C_SOFTWARE

      ' Unlisted values throw a plain Exception.
      Case Else
        Throw New Exception(C_CATEGORY_CAPTION_NOT_IMPLEMENTED)

    End Select

    Return categoryCaption

  End Function

End Class
