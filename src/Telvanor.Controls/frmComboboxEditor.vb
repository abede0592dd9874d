''' <summary>
''' Form class with no members of its own.
''' </summary>
Public Class frmComboboxEditor

End Class
