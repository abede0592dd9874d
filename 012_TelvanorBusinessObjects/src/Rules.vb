Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects

Public Class Rule
    Inherits Entity
    Implements __rule

    Public ReadOnly Property Pk_id As Integer Implements __rule.__Pk_id
    Public Property Name As String = String.Empty Implements __rule.__Name
    Public Property Condition As String = String.Empty Implements __rule.__Condition
    Public Property Output_Directory As String = String.Empty Implements __rule.__Output_Directory
    Public Property Email As String = String.Empty Implements __rule.__Email
    Public Property Use_Output_Directory As Boolean Implements __rule.__Use_Output_Directory
    Public Property Use_Email As Boolean Implements __rule.__Use_Email
    Public Property Spellcheck As Boolean Implements __rule.__Spellcheck
    Public Property Access As String = String.Empty Implements __rule.__Access

    Public ReadOnly Property IsDirty As Boolean Implements __rule.__IsDirty
        Get
            Return Changed()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tcName As String, tcCondition As String, tcOutput_Directory As String, tcEmail As String,
                   tlUse_Output_Directory As Boolean, tlUse_Email As Boolean, tlSpellcheck As Boolean, tcAccess As String)
        Pk_id = tnPk_id
        Name = tcName
        Condition = tcCondition
        Output_Directory = tcOutput_Directory
        Email = tcEmail
        Use_Output_Directory = tlUse_Output_Directory
        Use_Email = tlUse_Email
        Spellcheck = tlSpellcheck
        Access = tcAccess
    End Sub
End Class

Public Class Rules
    Implements __rules

    Public Property Items As New List(Of __rule) Implements __rules.__Items

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Sub GetAll() Implements __rules.__GetAll
        Items = Db.Load(Of Rule, __rule)("SELECT * FROM rules ORDER BY pk_id")
    End Sub

    Public Sub GetAllForUser(tcUser As String) Implements __rules.__GetAllForUser
        Dim loUser As User = Db.FindUser(tcUser)
        GetAll()
        Items = Items.Where(Function(r) Db.HasAccess(r.__Access, loUser)).ToList()
    End Sub

    Public Sub GetById(tnId As Integer)
        Items = Db.Load(Of Rule, __rule)("SELECT * FROM rules WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub Save() Implements __rules.__Save
        Db.Save("rules", Items)
    End Sub
End Class

Public Class Status
    Inherits Entity
    Implements __status

    Public ReadOnly Property Pk_id As Integer Implements __status.__Pk_id
    Public Property Name As String = String.Empty Implements __status.__Name
    Public Property Access As String = String.Empty Implements __status.__Access
    Public Property Fk_Category As Integer Implements __status.__Fk_Category

    Public ReadOnly Property IsDirty As Boolean Implements __status.__IsDirty
        Get
            Return Changed()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tcName As String, tcAccess As String, tnFk_Category As Integer)
        Pk_id = tnPk_id
        Name = tcName
        Access = tcAccess
        Fk_Category = tnFk_Category
    End Sub
End Class

Public Class Statuses
    Implements __statuses

    Public Property Items As New List(Of __status) Implements __statuses.__Items

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Sub GetAll() Implements __statuses.__GetAll
        Items = Db.Load(Of Status, __status)("SELECT * FROM statuses ORDER BY pk_id")
    End Sub

    Public Sub GetAllForUser(tcUser As String) Implements __statuses.__GetAllForUser
        Dim loUser As User = Db.FindUser(tcUser)
        GetAll()
        Items = Items.Where(Function(s) Db.HasAccess(s.__Access, loUser)).ToList()
    End Sub

    Public Sub GetById(tnId As Integer)
        Items = Db.Load(Of Status, __status)("SELECT * FROM statuses WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub Save() Implements __statuses.__Save
        Db.Save("statuses", Items)
    End Sub
End Class
