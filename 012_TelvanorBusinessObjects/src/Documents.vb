Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects

Public Class Document
    Inherits Entity
    Implements __document

    Public ReadOnly Property Pk_id As Integer Implements __document.__Pk_id
    Public Property Name As String = String.Empty Implements __document.__Name
    Public Property Content As Byte() Implements __document.__Content
    Public Property Ocr_Data As String = String.Empty Implements __document.__Ocr_Data
    ''' <summary>
    ''' "origin|path" for files taken from a folder or a mail.
    ''' </summary>
    Public Property Source As String = String.Empty Implements __document.__Source
    Public Property Created_Date As Date = Now Implements __document.__Created_Date
    Public Property Edited_Date As Date = Now Implements __document.__Edited_Date
    Public Property Fk_Category As Integer Implements __document.__Fk_Category
    Public Property Access As String = String.Empty Implements __document.__Access
    Public Property Group_id As String = String.Empty Implements __document.__Group_id
    Public Property Confidence As Single Implements __document.__Confidence
    ''' <summary>
    ''' Extension in upper case without the dot, e.g. "PDF".
    ''' </summary>
    Public Property Type As String = String.Empty Implements __document.__Type
    Public Property Comment As String = String.Empty Implements __document.__Comment
    Public Property Fk_Status As Integer Implements __document.__Fk_Status
    Public Property Ocr_Languages As String = String.Empty Implements __document.__Ocr_Languages
    Public ReadOnly Property Locked As Boolean Implements __document.__Locked
    Public ReadOnly Property Fk_Blocker As Integer Implements __document.__Fk_Blocker

    Public ReadOnly Property IsDirty As Boolean Implements __document.__IsDirty
        Get
            Return Changed()
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(tnPk_id As Integer, tcName As String, taContent As Byte(), tcOcr_Data As String, tcSource As String,
                   tdCreated_Date As Date, tdEdited_Date As Date, tnFk_Category As Integer, tcAccess As String,
                   tcGroup_id As String, tnConfidence As Single, tcType As String, tcComment As String,
                   tnFk_Status As Integer, tcOcr_Languages As String)
        Pk_id = tnPk_id
        Name = tcName
        Content = taContent
        Ocr_Data = tcOcr_Data
        Source = tcSource
        Created_Date = tdCreated_Date
        Edited_Date = tdEdited_Date
        Fk_Category = tnFk_Category
        Access = tcAccess
        Group_id = tcGroup_id
        Confidence = tnConfidence
        Type = tcType
        Comment = tcComment
        Fk_Status = tnFk_Status
        Ocr_Languages = tcOcr_Languages
    End Sub
End Class

Public Class Documents
    Implements __documents

    ''' <summary>
    ''' Every column but content and OCR text, for lists.
    ''' </summary>
    Private Const LIST_COLUMNS As String = "SELECT pk_id, name, source, created_date, edited_date, fk_category, access, group_id, confidence, type, comment, fk_status, ocr_languages, locked, fk_blocker FROM documents"

    Public Property Items As New List(Of __document) Implements __documents.__Items

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Sub GetById(tnId As Integer) Implements __documents.__GetById
        Items = Db.Load(Of Document, __document)("SELECT * FROM documents WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub GetByIdWithoutContent(tnId As Integer) Implements __documents.__GetByIdWithoutContent
        Items = Db.Load(Of Document, __document)(LIST_COLUMNS & " WHERE pk_id=@p0", tnId)
    End Sub

    Public Sub GetByGroupId(tcGroupId As String)
        Items = Db.Load(Of Document, __document)(LIST_COLUMNS & " WHERE group_id=@p0 ORDER BY pk_id", tcGroupId)
    End Sub

    ''' <summary>
    ''' Category 0 means every category, text is looked for in name, comment and OCR text, a date
    ''' in the year 1800 is no bound, status 0 and an empty extension mean any. The source picker's
    ''' entries have no stored counterpart, so the source does not filter.
    ''' </summary>
    Public Sub GetByCategoryIdForGrid(tnCategoryId As Integer, tcText As String, tnSource As Integer,
                                      tdCreatedFrom As Date, tdCreatedTo As Date, tdEditedFrom As Date, tdEditedTo As Date,
                                      tcExtension As String, tnStatus As Integer)
        Dim loValues As New List(Of Object)
        Dim lcSql As String = LIST_COLUMNS & " WHERE 1=1"
        Dim Add = Sub(tcClause As String, toValue As Object)
                      lcSql &= " AND " & tcClause.Replace("@p", "@p" & loValues.Count)
                      loValues.Add(toValue)
                  End Sub
        If tnCategoryId <> 0 Then Add("fk_category=@p", tnCategoryId)
        If Not String.IsNullOrEmpty(tcText) Then Add("CONCAT(name, ' ', comment, ' ', ocr_data) LIKE @p", "%" & tcText & "%")
        If tdCreatedFrom.Year <> 1800 Then Add("created_date>=@p", tdCreatedFrom)
        If tdCreatedTo.Year <> 1800 Then Add("created_date<=@p", tdCreatedTo)
        If tdEditedFrom.Year <> 1800 Then Add("edited_date>=@p", tdEditedFrom)
        If tdEditedTo.Year <> 1800 Then Add("edited_date<=@p", tdEditedTo)
        Dim lcExtension As String = If(tcExtension, String.Empty).Trim("."c).ToUpper()
        If lcExtension <> String.Empty Then Add("type=@p", lcExtension)
        If tnStatus <> 0 Then Add("fk_status=@p", tnStatus)
        Items = Db.Load(Of Document, __document)(lcSql & " ORDER BY pk_id", loValues.ToArray())
    End Sub

    ''' <summary>
    ''' As GetByCategoryIdForGrid, keeping the documents whose Access admits the user.
    ''' </summary>
    Public Sub GetByCategoryIdForGridForUser(tnCategoryId As Integer, tcUser As String, tcText As String, tnSource As Integer,
                                             tdCreatedFrom As Date, tdCreatedTo As Date, tdEditedFrom As Date, tdEditedTo As Date,
                                             tcExtension As String, tnStatus As Integer)
        GetByCategoryIdForGrid(tnCategoryId, tcText, tnSource, tdCreatedFrom, tdCreatedTo, tdEditedFrom, tdEditedTo, tcExtension, tnStatus)
        Dim loUser As User = Db.FindUser(tcUser)
        Items = Items.Where(Function(d) Db.HasAccess(d.__Access, loUser)).ToList()
    End Sub

    Public Function CoundItemsForCategory(tnCategoryId As Integer) As Integer
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM documents WHERE fk_category=@p0", tnCategoryId))
    End Function

    Public Sub DeleteById(tnId As Integer)
        Db.Execute("DELETE FROM documents WHERE pk_id=@p0", tnId)
        Items.RemoveAll(Function(d) d.__Pk_id = tnId)
    End Sub

    Public Function IsLocked(tnId As Integer) As Boolean Implements __documents.__IsLocked
        Return CInt(If(Db.Scalar("SELECT locked FROM documents WHERE pk_id=@p0", tnId), 0)) <> 0
    End Function

    ''' <summary>
    ''' True when the document is now locked by this user (also when it already was).
    ''' </summary>
    Public Function TryLock(tnId As Integer, tnUserId As Integer) As Boolean Implements __documents.__TryLock
        Db.Execute("UPDATE documents SET locked=1, fk_blocker=@p1 WHERE pk_id=@p0 AND (locked=0 OR fk_blocker=@p1)", tnId, tnUserId)
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM documents WHERE pk_id=@p0 AND locked=1 AND fk_blocker=@p1", tnId, tnUserId)) > 0
    End Function

    ''' <summary>
    ''' True when the document is now unlocked; False while another user holds it.
    ''' </summary>
    Public Function TryUnlock(tnId As Integer, tnUserId As Integer) As Boolean Implements __documents.__TryUnlock
        Db.Execute("UPDATE documents SET locked=0, fk_blocker=0 WHERE pk_id=@p0 AND fk_blocker=@p1", tnId, tnUserId)
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM documents WHERE pk_id=@p0 AND locked=0", tnId)) > 0
    End Function

    ''' <summary>
    ''' A changed document gets the current time as its edited date.
    ''' </summary>
    Public Sub Save() Implements __documents.__Save
        For Each loDocument As Document In Items
            If loDocument.Pk_id <> 0 AndAlso loDocument.IsDirty Then loDocument.Edited_Date = Now
        Next
        Db.Save("documents", Items)
    End Sub
End Class
