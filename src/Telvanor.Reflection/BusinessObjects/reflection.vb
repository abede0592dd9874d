' Declares interface contracts with no implementation, grouped into business-object, control,
' form, kernel, log and mail namespaces. Each plural interface, such as __categories, __documents
' or __tasks, exposes an __Items list typed to its singular counterpart. Its Get, Delete and Save
' members are Subs that return nothing, so __Items is the only member here through which a caller
' reads entries. The singular interfaces share a read-only __Pk_id and __IsDirty, so callers can
' read but never assign either through these contracts. Any implementing class must supply every
' member with the exact signature shown.
Imports Telvanor.Types

Namespace BusinessObjects
    Public Interface __categories
        Sub __GetAll()
        Sub __GetAllForUser(ByVal tcUser As String)
        ''' <summary>
        ''' __Items has a setter as well as a getter, so a caller may swap in a whole new list
        ''' rather than only reading or editing the existing one.
        ''' </summary>
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__category)
        Sub __GetById(ByVal tnId As Integer)
        Sub __GetByName(ByVal tcName As String)
        ''' <summary>
        ''' __Save takes no argument and returns nothing, so through this contract the caller gets
        ''' no success flag or count back.
        ''' </summary>
        Sub __Save()
    End Interface
    Public Interface __category
        Property __Condition() As String
        ''' <summary>
        ''' Because __IsDirty has no setter here, only the implementing class can set or clear it.
        ''' </summary>
        ReadOnly Property __IsDirty() As Boolean
        Property __Languages() As Collections.Generic.List(Of String)
        Property __Name() As String
        ReadOnly Property __Pk_id() As Integer
    End Interface
    Public Interface __document
        Property __Access() As String
        Property __Comment() As String
        Property __Confidence() As Single
        Property __Content() As Byte()
        Property __Created_Date() As Date
        Property __Edited_Date() As Date
        ''' <summary>
        ''' __Fk_Blocker and __Locked cannot be assigned through this contract, while the other
        ''' foreign keys can; the only lock-related requests declared here are __TryLock and
        ''' __TryUnlock on __documents.
        ''' </summary>
        ReadOnly Property __Fk_Blocker() As Integer
        Property __Fk_Category() As Integer
        Property __Fk_Status() As Integer
        Property __Group_id() As String
        ReadOnly Property __IsDirty() As Boolean
        ReadOnly Property __Locked() As Boolean
        Property __Name() As String
        Property __Ocr_Data() As String
        Property __Ocr_Languages() As String
        ReadOnly Property __Pk_id() As Integer
        Property __Source() As String
        Property __Type() As String
    End Interface
    Public Interface __document_signature
        Property __Fk_Document() As Integer
        ReadOnly Property __IsDirty() As Boolean
        ReadOnly Property __Pk_id() As Integer
        Property __Signature() As Byte()
    End Interface
    Public Interface __document_signatures
        Sub __GetAll()
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__document_signature)
        Sub __Save()
    End Interface
    Public Interface __documents
        Sub __GetById(ByVal tnId As Integer)
        ''' <summary>
        ''' Like __GetById, this is a Sub keyed by an integer id and returns nothing, so the loaded
        ''' document can only be read afterwards through __Items.
        ''' </summary>
        Sub __GetByIdWithoutContent(ByVal tnId As Integer)
        ''' <summary>
        ''' __IsLocked takes a document id directly rather than reading the __Locked flag of an item
        ''' already in __Items.
        ''' </summary>
        Function __IsLocked(ByVal tnId As Integer) As Boolean
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__document)
        Sub __Save()
        ''' <summary>
        ''' __TryLock and __TryUnlock each take both the document id and the user id and return a
        ''' Boolean, which is the caller's only signal that the request did not succeed.
        ''' </summary>
        Function __TryLock(ByVal tnId As Integer, ByVal tnUserId As Integer) As Boolean
        Function __TryUnlock(ByVal tnId As Integer, ByVal tnUserId As Integer) As Boolean
    End Interface
    Public Interface __rule
        Property __Access() As String
        Property __Condition() As String
        Property __Email() As String
        ReadOnly Property __IsDirty() As Boolean
        Property __Name() As String
        Property __Output_Directory() As String
        ReadOnly Property __Pk_id() As Integer
        Property __Spellcheck() As Boolean
        Property __Use_Email() As Boolean
        Property __Use_Output_Directory() As Boolean
    End Interface
    Public Interface __rules
        Sub __GetAll()
        Sub __GetAllForUser(ByVal tcUser As String)
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__rule)
        Sub __Save()
    End Interface
    Public Interface __session
        Property __App() As String
        Property __Date() As Date
        Property __Fk_User() As Integer
        Property __Ip() As String
        ReadOnly Property __IsDirty() As Boolean
        ReadOnly Property __Pk_id() As Integer
    End Interface
    Public Interface __sessions
        Sub __GetAll()
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__session)
        Sub __Save()
    End Interface
    Public Interface __status
        Property __Access() As String
        Property __Fk_Category() As Integer
        ReadOnly Property __IsDirty() As Boolean
        Property __Name() As String
        ReadOnly Property __Pk_id() As Integer
    End Interface
    Public Interface __statuses
        Sub __GetAll()
        Sub __GetAllForUser(ByVal tcUser As String)
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__status)
        Sub __Save()
    End Interface
    Public Interface __task
        Property __Fk_Document() As Integer
        ReadOnly Property __IsDirty() As Boolean
        ReadOnly Property __Pk_id() As Integer
    End Interface
    Public Interface __tasks
        ''' <summary>
        ''' __tasks is the only plural interface with delete members. __DeleteByDocumentId takes a
        ''' document id, the same kind of value as __task.__Fk_Document, while __DeleteById takes
        ''' the task's own id.
        ''' </summary>
        Sub __DeleteByDocumentId(ByVal tnId As Integer)
        Sub __DeleteById(ByVal tnId As Integer)
        Sub __GetAll()
        ''' <summary>
        ''' __GetFirst takes no argument, unlike the id-keyed getters on the other interfaces.
        ''' </summary>
        Sub __GetFirst()
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__task)
        Sub __Save()
    End Interface
    Public Interface __user_signature
        Property __Fk_User() As Integer
        ReadOnly Property __IsDirty() As Boolean
        ReadOnly Property __Pk_id() As Integer
        Property __SignatureSerialNumber() As String
    End Interface
    Public Interface __user_signatures
        Sub __GetAll()
        Property __Items() As Collections.Generic.List(Of BusinessObjects.__user_signature)
        Sub __Save()
    End Interface
End Namespace

Namespace Controls
    ''' <summary>
    ''' Unlike __task, whose __Pk_id is read-only, __taskforgrid lets a caller set __Id.
    ''' </summary>
    Public Interface __taskforgrid
        Property __Created_Date() As Date
        Property __Id() As Integer
        Property __Name() As String
        Property __Source() As String
        Property __SourceType() As String
        Property __Type() As String
    End Interface
End Namespace

Namespace Forms
    ''' <summary>
    ''' This interface declares no members, so any class satisfies it just by naming it in an
    ''' Implements clause.
    ''' </summary>
    Public Interface __activationwizardform
    End Interface
    Public Interface __messageboxform
        ''' <summary>
        ''' The title comes last; __notificationform.__Init uses the same order but has no
        ''' buttons-style argument.
        ''' </summary>
        Sub __Init(ByVal tcMessage As String, ByVal toMessageboxStyle As MessageboxStyle, ByVal toMessageboxButtonsStyle As MessageboxButtonsStyle, ByVal tcTitle As String)
    End Interface
    Public Interface __mysqlclientwizardform
        ''' <summary>
        ''' Every getter on the wizard interfaces returns String, including the port getters. A
        ''' caller that needs a number must convert the text itself and handle non-numeric input.
        ''' </summary>
        Function __GetLogin() As String
        Function __GetPassword() As String
        Function __GetServer() As String
    End Interface
    Public Interface __mysqlserverwizardform
        Function __GetEmailAddress() As String
        Function __GetEmailPassword() As String
        Function __GetImapPort() As String
        Function __GetImapServer() As String
        Function __GetInputDirectory() As String
        Function __GetLogin() As String
        Function __GetOutputDirectory() As String
        Function __GetPassword() As String
        Function __GetServer() As String
        Function __GetSmtpPort() As String
        Function __GetSmtpServer() As String
    End Interface
    Public Interface __mysqlwebserverwizardform
        Function __GetImageMagick() As String
        Function __GetIP() As String
        Function __GetLibreOffice() As String
        Function __GetLogin() As String
        Function __GetPassword() As String
        Function __GetPort() As String
        Function __GetServer() As String
    End Interface
    Public Interface __notificationform
        Sub __HideImmediately()
        Sub __Init(ByVal tcMessage As String, ByVal toMessageboxStyle As MessageboxStyle, ByVal tcTitle As String)
    End Interface
    Public Interface __progressform
        Sub __Init(ByVal tcMessage As String)
    End Interface
    Public Interface __scanningwizardform
        Sub __Init(ByVal tnCategoryId As Integer)
        ''' <summary>
        ''' Callers may omit the last two arguments, which then default to False and an empty
        ''' string.
        ''' </summary>
        Sub __InitDocumentAddingWizard(ByVal tnCategoryId As Integer, Optional ByVal tlSmallSize As Boolean = False, Optional ByVal tcFileName As String = "")
        ''' <summary>
        ''' __TwainSourceName is read-only, so callers cannot set the source name through this
        ''' contract.
        ''' </summary>
        ReadOnly Property __TwainSourceName() As String
    End Interface
End Namespace

Namespace Kernel
    Public Interface __app
        Function __GetAppTypeToString() As String
        Function __GetAppVersionToString() As String
    End Interface
End Namespace

Namespace Logs
    Public Interface __logger
        Sub __CreateBugreport(Optional ByVal tcException As String = "")
        ''' <summary>
        ''' toMessageType is typed Object, so any value compiles at the call site, and no type is
        ''' checked there.
        ''' </summary>
        Sub __Write(ByVal tcMessage As String, ByVal toMessageType As Object)
    End Interface
End Namespace

Namespace Mail
    Public Interface __mailer
        ''' <summary>
        ''' Both settings checks return a Boolean, while __CheckMails is a Sub that gives the caller
        ''' no result.
        ''' </summary>
        Function __CheckImapServerSettings() As Boolean
        Sub __CheckMails()
        Function __CheckSmtpServerSettings() As Boolean
        ''' <summary>
        ''' __SendMail takes exactly one recipient and one attachment path, each as a single string.
        ''' </summary>
        Sub __SendMail(ByVal tcRecipient As String, ByVal tcSubject As String, ByVal tcAttachmentFile As String)
    End Interface
End Namespace
