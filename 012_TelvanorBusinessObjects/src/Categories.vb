Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects

''' <summary>
''' Categories loads rows of the categories table into Items as Category objects through Db.Load,
''' and each query replaces the whole list rather than adding to it. GetAllForUser and GetByName
''' build on the loaders: the first loads every row and then filters the list, and the second reruns
''' the query under the English caption when the given name finds nothing. Save writes the current
''' Items back to the same table, and a Category's IsDirty reports whatever the inherited Changed
''' returns.
''' </summary>
Public Class Category
    Inherits Entity
    Implements __category

    Public ReadOnly Property Pk_id As Integer Implements __category.__Pk_id
    Public Property Name As String = String.Empty Implements __category.__Name
    Public Property Condition As String = String.Empty Implements __category.__Condition
    ''' <summary>
    ''' OCR languages (Tesseract codes), stored comma-separated.
    ''' </summary>
    Public Property Languages As New List(Of String) Implements __category.__Languages

    Public ReadOnly Property IsDirty As Boolean Implements __category.__IsDirty
        Get
            Return Changed()
        End Get
    End Property
End Class

Public Class Categories
    Implements __categories

    Public Property Items As New List(Of __category) Implements __categories.__Items

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Public Sub GetAll() Implements __categories.__GetAll
        Items = Db.Load(Of Category, __category)("SELECT * FROM categories ORDER BY pk_id")
    End Sub

    ''' <summary>
    ''' The categories whose ids the user's role lists in Category_Access.
    ''' </summary>
    Public Sub GetAllForUser(tcUser As String) Implements __categories.__GetAllForUser
        Dim loRoles As New Roles
        Dim loUser As User = Db.FindUser(tcUser)
        If loUser IsNot Nothing Then loRoles.GetById(loUser.Fk_Role)
        ' Ids stay strings, so "3, 5" gives {"3","5"} and keeps pk_id 3 and 5; an unknown user
        ' leaves no roles, so nothing is kept.
        Dim laIds As List(Of String) = loRoles.Items.SelectMany(Function(r) r.Category_Access.Split(","c)).Select(Function(s) s.Trim()).ToList()
        ' The filter below reads Items, so every row must be loaded first.
        GetAll()
        Items = Items.Where(Function(c) laIds.Contains(c.__Pk_id.ToString())).ToList()
    End Sub

    Public Sub GetById(tnId As Integer) Implements __categories.__GetById
        Items = Db.Load(Of Category, __category)("SELECT * FROM categories WHERE pk_id=@p0", tnId)
    End Sub

    ''' <summary>
    ''' The rows hold the English captions; in another language a caption finds the row of the
    ''' same caption key.
    ''' </summary>
    Public Sub GetByName(tcName As String) Implements __categories.__GetByName
        Items = Db.Load(Of Category, __category)("SELECT * FROM categories WHERE name=@p0 ORDER BY pk_id", tcName)
        ' A caption only needs translating when the direct lookup found nothing and the current
        ' language isn't English.
        If Items.Count > 0 OrElse Global.Telvanor.Kernel.GlobalInstances.Language = Global.Telvanor.Languages.Languages.English Then Return
        Dim loTranslator As New Global.Telvanor.Languages.Translator
        ' The first caption key whose text in the current language equals tcName reloads Items
        ' under its English text; with no matching key, Items stays empty.
        For Each loKey In [Enum].GetValues(GetType(Global.Telvanor.Languages.CategoriesCaptions))
            If loTranslator.GetCaption(loKey, Global.Telvanor.Kernel.GlobalInstances.Language) = tcName Then
                Items = Db.Load(Of Category, __category)("SELECT * FROM categories WHERE name=@p0 ORDER BY pk_id", loTranslator.GetCaption(loKey, Global.Telvanor.Languages.Languages.English))
                Return
            End If
        Next
    End Sub

    Public Sub Save() Implements __categories.__Save
        Db.Save("categories", Items)
    End Sub
End Class

''' <summary>
''' A cached document as the cache viewer counts it per category.
''' </summary>
Public Class CacheItem
    Public Property CategoryId As Integer
End Class
