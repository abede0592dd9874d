Public Class SpanishCategoriesCaptionsTranslator

	Public Shared Function Translate(ByVal toType As CategoriesCaptions) As String
		Select Case toType
			Case CategoriesCaptions.DocumentCategories : Return My.Spanish.DocumentCategories
			Case CategoriesCaptions.Basic : Return My.Spanish.BasicCategory
			Case CategoriesCaptions.Contract : Return My.Spanish.ContractCategory
			Case CategoriesCaptions.Invoice : Return My.Spanish.InvoiceCategory
			Case CategoriesCaptions.Cache : Return My.Spanish.CacheCategory
			Case CategoriesCaptions.System : Return My.Spanish.SystemCategory
			Case CategoriesCaptions.Archive : Return My.Spanish.ArchiveCategory
			Case CategoriesCaptions.Software : Return My.Spanish.SoftwareCategory
			' Any value outside the listed members, such as an integer cast to the enum,
			' throws with a localized message.
			Case Else : Throw New Exception(My.Spanish.EnumTypeError)
		End Select
	End Function

End Class
