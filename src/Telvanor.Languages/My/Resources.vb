Namespace My.Resources
    ''' <summary>
    ''' Ukrainian category and role captions.
    ''' </summary>
    Friend Module Resources
        Public Const documentCategories As String = "Категорії документів"
        Public Const basicCategory As String = "Основні"
        Public Const contractCategory As String = "Договір"
        Public Const invoiceCategory As String = "Рахунок"
        Public Const cacheCaption As String = "Кеш"
        Public Const systemCategory As String = "Система"
        Public Const archiveCategory As String = "Архів"
        Public Const softwareCategory As String = "Програмне забезпечення"
        Public Const unrecognizedType As String = "Невідоме значення."
        Public Const roles As String = "Ролі"
        Public Const administratorRole As String = "Адміністратор"
        Public Const supervisorRole As String = "Керівник"
        Public Const managerRole As String = "Менеджер"
        Public Const userRole As String = "Користувач"
        Public Const undefinedRole As String = "Не визначено"
        Public Const allRoles As String = "Усі"
    End Module
End Namespace
