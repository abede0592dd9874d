Option Explicit On
Option Strict On

''' <summary>
''' Captions of the English and German categories and roles translators. The English category and
''' role captions are the names that the database seeds.
''' </summary>
Friend Module CaptionConstants
  Public Const C_DOCUMENT_CATEGORIES As String = "Document categories"
  Public Const C_BASIC As String = "Basic"
  Public Const C_CONTRACT As String = "Contract"
  Public Const C_INVOICE As String = "Invoice"
  Public Const C_SYSTEM As String = "System"
  Public Const C_ARCHIVE As String = "Archive"
  Public Const C_SOFTWARE As String = "Software"
  Public Const C_CACHE As String = "Cache"
  Public Const C_CATEGORY_CAPTION_NOT_IMPLEMENTED As String = "Category caption not implemented."
  Public Const C_ROLES As String = "Roles"
  Public Const C_ADMINISTRATOR As String = "Administrator"
  Public Const C_SUPERVISOR As String = "Supervisor"
  Public Const C_MANAGER As String = "Manager"
  Public Const C_USER As String = "User"
  Public Const C_UNDEFINED As String = "Undefined"
  Public Const C_ALL As String = "All"
  Public Const C_ROLES_CAPTION_NOT_IMPLEMENTED As String = "Role caption not implemented."

  Public Const C_GERMAN_DOCUMENT_CATEGORIES As String = "Dokumentkategorien"
  Public Const C_GERMAN_CONTRACT As String = "Vertrag"
  Public Const C_GERMAN_INVOICE As String = "Rechnung"
  Public Const C_GERMAN_CACHE As String = "Zwischenspeicher"
  Public Const C_GERMAN_ARCHIVE As String = "Archiv"
  Public Const C_GERMAN_ROLES As String = "Rollen"
  Public Const C_GERMAN_ADMINISTRATOR As String = "Administrator"
  Public Const C_GERMAN_SUPERVISOR As String = "Vorgesetzter"
  Public Const C_GERMAN_MANAGER As String = "Manager"
  Public Const C_GERMAN_USER As String = "Benutzer"
  Public Const C_GERMAN_UNDEFINED As String = "Undefiniert"
  Public Const C_GERMAN_ALL As String = "Alle"
End Module
