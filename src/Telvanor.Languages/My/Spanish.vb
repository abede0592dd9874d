Namespace My
    ''' <summary>
    ''' Spanish category and role captions.
    ''' </summary>
    Friend Module Spanish
        Public Const DocumentCategories As String = "Categorías de documentos"
        Public Const BasicCategory As String = "Básico"
        Public Const ContractCategory As String = "Contrato"
        Public Const InvoiceCategory As String = "Factura"
        Public Const CacheCategory As String = "Caché"
        Public Const SystemCategory As String = "Sistema"
        Public Const ArchiveCategory As String = "Archivo"
        Public Const SoftwareCategory As String = "Software"
        Public Const EnumTypeError As String = "Valor no reconocido."
        Public Const Roles As String = "Roles"
        Public Const AdministratorRole As String = "Administrador"
        Public Const SupervisorRole As String = "Supervisor"
        Public Const ManagerRole As String = "Gerente"
        Public Const UserRole As String = "Usuario"
        Public Const Undefined As String = "Indefinido"
        Public Const AllRoles As String = "Todos"
    End Module
End Namespace
