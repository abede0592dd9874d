''' <summary>
''' Returns a caption string from the project's My.Resources for each CategoriesCaptions value, with
''' one resource per listed member. Translate is Shared, so callers use it without creating an
''' instance, and no state is kept between calls. Any value without its own Case, such as an integer
''' cast to the enum, raises a plain Exception whose message also comes from resources.
''' </summary>
Public Class UkranianCategoriesCaptionsTranslator

    Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String
        Select Case toType
            Case CategoriesCaptions.DocumentCategories
                Return My.Resources.documentCategories
            Case CategoriesCaptions.Basic
                Return My.Resources.basicCategory
            Case CategoriesCaptions.Contract
                Return My.Resources.contractCategory
            Case CategoriesCaptions.Invoice
                Return My.Resources.invoiceCategory
            Case CategoriesCaptions.Cache
                Return My.Resources.cacheCaption
            Case CategoriesCaptions.System
                Return My.Resources.systemCategory
            Case CategoriesCaptions.Archive
                Return My.Resources.archiveCategory
            Case CategoriesCaptions.Software
                Return My.Resources.softwareCategory
            Case Else
                Throw New Exception(My.Resources.unrecognizedType)
        End Select
    End Function
End Class
