Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects

Public Class DocumentSignature
    Inherits Entity
    Implements __document_signature

    Public ReadOnly Property Pk_id As Integer Implements __document_signature.__Pk_id
    Public Property Fk_Document As Integer Implements __document_signature.__Fk_Document
    ''' <summary>
    ''' PKCS#7 signature of the document content.
    ''' </summary>
    Public Property Signature As Byte() Implements __document_signature.__Signature

    Public ReadOnly Property IsDirty As Boolean Implements __document_signature.__IsDirty
        Get
            Return Changed()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tnFk_Document As Integer, taSignature As Byte())
        Pk_id = tnPk_id
        Fk_Document = tnFk_Document
        Signature = taSignature
    End Sub
End Class

Public Class DocumentSignatures
    Implements __document_signatures

    Public Property Items As New List(Of __document_signature) Implements __document_signatures.__Items

    Public Sub GetAll() Implements __document_signatures.__GetAll
        Items = Db.Load(Of DocumentSignature, __document_signature)("SELECT * FROM document_signatures ORDER BY pk_id")
    End Sub

    Public Sub GetByDocumentId(tnId As Integer)
        Items = Db.Load(Of DocumentSignature, __document_signature)("SELECT * FROM document_signatures WHERE fk_document=@p0 ORDER BY pk_id", tnId)
    End Sub

    Public Sub Save() Implements __document_signatures.__Save
        Db.Save("document_signatures", Items)
    End Sub
End Class

''' <summary>
''' The certificate (by serial number) a user signs with.
''' </summary>
Public Class UserSignature
    Inherits Entity
    Implements __user_signature

    Public ReadOnly Property Pk_id As Integer Implements __user_signature.__Pk_id
    Public Property Fk_User As Integer Implements __user_signature.__Fk_User
    Public Property SignatureSerialNumber As String = String.Empty Implements __user_signature.__SignatureSerialNumber

    Public ReadOnly Property IsDirty As Boolean Implements __user_signature.__IsDirty
        Get
            Return Changed()
        End Get
    End Property
End Class

Public Class UserSignatures
    Implements __user_signatures

    Public Property Items As New List(Of __user_signature) Implements __user_signatures.__Items

    Public Sub GetAll() Implements __user_signatures.__GetAll
        Items = Db.Load(Of UserSignature, __user_signature)("SELECT * FROM user_signatures ORDER BY pk_id")
    End Sub

    Public Sub GetByUserId(tnId As Integer)
        Items = Db.Load(Of UserSignature, __user_signature)("SELECT * FROM user_signatures WHERE fk_user=@p0 ORDER BY pk_id", tnId)
    End Sub

    Public Sub Save() Implements __user_signatures.__Save
        Db.Save("user_signatures", Items)
    End Sub
End Class
