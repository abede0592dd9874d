''' <summary>
''' Lists caption keys for document categories, numbered from 0 in order; DocumentsCategory is an
''' alias that shares value 0 with DocumentCategories.
''' </summary>
Public Enum CategoriesCaptions
DocumentCategories
Basic
Contract
Invoice
Cache
System
Archive
Software
DocumentsCategory = DocumentCategories
End Enum
