''' <summary>
''' Russian category and role captions.
''' </summary>
Public Class Texts
    Public Shared ReadOnly Property Instance As New Texts
    Public ReadOnly Property DocumentCategoriesCaption As String = "Категории документов"
    Public ReadOnly Property BasicCaption As String = "Основные"
    Public ReadOnly Property ContractCaption As String = "Договор"
    Public ReadOnly Property InvoiceCaption As String = "Счёт"
    Public ReadOnly Property CacheCaption As String = "Кэш"
    Public ReadOnly Property SystemCaption As String = "Система"
    Public ReadOnly Property ArchiveCaption As String = "Архив"
    Public ReadOnly Property SoftwareCaption As String = "Программное обеспечение"
    Public ReadOnly Property UnknownValueMessage As String = "Неизвестное значение."
    Public ReadOnly Property RolesCaption As String = "Роли"
    Public ReadOnly Property AdministratorCaption As String = "Администратор"
    Public ReadOnly Property SupervisorCaption As String = "Руководитель"
    Public ReadOnly Property ManagerCaption As String = "Менеджер"
    Public ReadOnly Property UserCaption As String = "Пользователь"
    Public ReadOnly Property UndefinedCaption As String = "Не определена"
    Public ReadOnly Property AllCaption As String = "Все"
End Class
