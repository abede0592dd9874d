Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects

''' <summary>
''' A document waiting for the server's processing.
''' </summary>
Public Class Task
    Inherits Entity
    Implements __task

    Public ReadOnly Property Pk_id As Integer Implements __task.__Pk_id
    Public Property Fk_Document As Integer Implements __task.__Fk_Document

    Public ReadOnly Property IsDirty As Boolean Implements __task.__IsDirty
        Get
            Return Changed()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tnFk_Document As Integer)
        Pk_id = tnPk_id
        Fk_Document = tnFk_Document
    End Sub
End Class

Public Class Tasks
    Implements __tasks

    Public Property Items As New List(Of __task) Implements __tasks.__Items

    Public Sub GetAll() Implements __tasks.__GetAll
        Items = Db.Load(Of Task, __task)("SELECT * FROM tasks ORDER BY pk_id")
    End Sub

    Public Sub GetFirst() Implements __tasks.__GetFirst
        Items = Db.Load(Of Task, __task)("SELECT * FROM tasks ORDER BY pk_id LIMIT 1")
    End Sub

    Public Sub DeleteById(tnId As Integer) Implements __tasks.__DeleteById
        Db.Execute("DELETE FROM tasks WHERE pk_id=@p0", tnId)
        Items.RemoveAll(Function(t) t.__Pk_id = tnId)
    End Sub

    Public Sub DeleteByDocumentId(tnId As Integer) Implements __tasks.__DeleteByDocumentId
        Db.Execute("DELETE FROM tasks WHERE fk_document=@p0", tnId)
        Items.RemoveAll(Function(t) t.__Fk_Document = tnId)
    End Sub

    Public Sub Save() Implements __tasks.__Save
        Db.Save("tasks", Items)
    End Sub
End Class
