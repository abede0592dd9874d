Imports Telvanor.ObjectFactory
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Xunit
Imports BO = Telvanor.BusinessObjects

<Collection("Database")>
Public Class DataTests

    Public Sub New()
        TestDb.Reset()
    End Sub

    Private Shared Function NewDocument(tcName As String, tcType As String, tdCreated As Date, tnCategory As Integer, tnStatus As Integer, Optional tcAccess As String = "") As BO.Document
        Return New BO.Document(0, tcName, {1, 2, 3}, "text of " & tcName, "", tdCreated, tdCreated, tnCategory, tcAccess, "g", 0, tcType, "", tnStatus, "")
    End Function

    <Fact>
    Public Sub DocumentMadeLikeFileExecutorIsSavedWithContentAndQueued()
        ' FileExecutor's parameters: Integer 0 as confidence, so the constructor is found by exact types.
        Dim laParameters() As Object = {0, "scan", New Byte() {0}, "", "", Now, Now, 0, "", "", 0, "", "", 0, ""}
        Dim loDocument As __document = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_BUSINESS_OBJECTS, CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENT, laParameters)
        loDocument.__Content = {7, 8, 9}
        loDocument.__Type = "PDF"
        Dim loDocuments As __documents = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_BUSINESS_OBJECTS, CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENTS)
        loDocuments.__Items.Add(loDocument)
        loDocuments.__Save()
        Dim lnId As Integer = loDocument.__Pk_id
        Assert.True(lnId > 0)
        Assert.False(loDocument.__IsDirty)

        Dim loTasks As New BO.Tasks
        loTasks.Items.Add(New BO.Task(0, lnId))
        loTasks.Save()

        ' A list load leaves the content out; saving a change from it keeps the stored content.
        Dim loList As New BO.Documents
        loList.GetByIdWithoutContent(lnId)
        Assert.Null(loList.Items(0).__Content)
        loList.Items(0).__Name = "renamed"
        loList.Save()

        Dim loRead As New BO.Documents
        loRead.GetById(lnId)
        Assert.Equal(New Byte() {7, 8, 9}, loRead.Items(0).__Content)
        Assert.Equal("renamed", loRead.Items(0).__Name)
        loTasks.GetFirst()
        Assert.Equal(lnId, loTasks.Items.Single().__Fk_Document)
        loTasks.DeleteByDocumentId(lnId)
        loTasks.GetAll()
        Assert.Empty(loTasks.Items)
    End Sub

    <Fact>
    Public Sub GridFiltersTreatYear1800AsNoBoundAndFilterExtensionStatusAndAccess()
        Dim loDocuments As New BO.Documents
        loDocuments.Items.Add(NewDocument("old invoice", "PDF", #1/10/2020 10:00#, 3, 0))
        loDocuments.Items.Add(NewDocument("new invoice", "JPG", #3/5/2024 09:00#, 3, 1, "99"))
        loDocuments.Items.Add(NewDocument("contract", "PDF", #3/5/2024 11:00#, 2, 1))
        loDocuments.Save()
        Dim ln1800 As Date = #1/1/1800#
        Dim ldTo1800 As Date = ln1800.AddHours(24).AddMilliseconds(-1)

        Dim Names = Function(tnCategory As Integer, tcText As String, tdFrom As Date, tdTo As Date, tcExt As String, tnStatus As Integer)
                        Dim loGrid As New BO.Documents
                        loGrid.GetByCategoryIdForGrid(tnCategory, tcText, -1, tdFrom, tdTo, ln1800, ldTo1800, tcExt, tnStatus)
                        Return String.Join(";", loGrid.Items.Select(Function(d) d.__Name))
                    End Function
        Assert.Equal("old invoice;new invoice", Names(3, "", ln1800, ldTo1800, "", 0))
        Assert.Equal("old invoice;new invoice;contract", Names(0, "", ln1800, ldTo1800, "", 0))
        Assert.Equal("new invoice;contract", Names(0, "", #3/5/2024#, #3/5/2024 23:59:59#, "", 0))
        Assert.Equal("old invoice", Names(0, "", ln1800, #12/31/2023#, "", 0))
        Assert.Equal("old invoice;contract", Names(0, "", ln1800, ldTo1800, "pdf", 0))
        Assert.Equal("new invoice;contract", Names(0, "", ln1800, ldTo1800, "", 1))
        Assert.Equal("contract", Names(0, "text of con", ln1800, ldTo1800, "", 0))

        ' Access "99" names another user: the admin's grid leaves that document out.
        Dim loForUser As New BO.Documents
        loForUser.GetByCategoryIdForGridForUser(3, "admin", "", -1, ln1800, ldTo1800, ln1800, ldTo1800, "", 0)
        Assert.Equal("old invoice", loForUser.Items.Single().__Name)
        Assert.Equal(2, loForUser.CoundItemsForCategory(3))
    End Sub

    <Fact>
    Public Sub LockIsHeldByOneUserAndUnlockByTheHolderMayRepeat()
        Dim loDocuments As New BO.Documents
        loDocuments.Items.Add(NewDocument("doc", "PDF", Now, 1, 0))
        loDocuments.Save()
        Dim lnId As Integer = loDocuments.Items(0).__Pk_id

        Assert.True(loDocuments.TryLock(lnId, 1) AndAlso loDocuments.TryLock(lnId, 1))
        Assert.False(loDocuments.TryLock(lnId, 2))
        Assert.False(loDocuments.TryUnlock(lnId, 2))
        Assert.True(loDocuments.IsLocked(lnId))
        Assert.True(loDocuments.TryUnlock(lnId, 1))
        Assert.True(loDocuments.TryUnlock(lnId, 1))
        Assert.False(loDocuments.IsLocked(lnId))
        Assert.True(loDocuments.TryLock(lnId, 2))
        Assert.False(loDocuments.TryLock(lnId + 1, 2))
    End Sub

    <Fact>
    Public Sub LoginComparesTheDecryptedStoredPassword()
        Dim loUsers As New BO.Users
        Assert.True(loUsers.IsLogin("admin", "admin"))
        Assert.False(loUsers.IsLogin("admin", "Admin"))
        Assert.False(loUsers.IsLogin("nobody", "admin"))

        ' A password set on a user is stored encrypted; the user constructor takes it as stored.
        Dim loUser As BO.User = loUsers.Add()
        loUser.Name = "anna"
        loUser.Password = "secret"
        loUsers.Save()
        Assert.NotEqual("secret", loUser.Password)
        Assert.True(New BO.Users().IsLogin("anna", "secret"))
    End Sub

    <Fact>
    Public Sub RolesAndUsersAreSavedUpdatedAndDeleted()
        Dim loRoles As New BO.Roles
        loRoles.Items.Add(New BO.Role(0, "Clerks", "1,2"))
        loRoles.Save()
        Dim lnRole As Integer = loRoles.Items(0).Pk_id
        loRoles.Items(0).Name = "Clerks 2"
        loRoles.Save()
        loRoles.GetById(lnRole)
        Assert.Equal("Clerks 2", loRoles.Items.Single().Name)

        Dim loUsers As New BO.Users
        loUsers.Items.Add(New BO.User(0, "bob", "", "", "bob@example.org", lnRole))
        loUsers.Save()
        Assert.Equal(2, loUsers.CountInDataBase())
        loUsers.GetByRoleID(lnRole)
        Assert.False(loUsers.Item(0).IsAdministrator())
        loUsers.DeleteById(loUsers.Item(0).Pk_id)
        loUsers.GetByRoleID(lnRole)
        Assert.Equal(0, loUsers.Count)
        loUsers.GetByName("admin")
        Assert.True(loUsers.Item(0).IsAdministrator())
    End Sub

    <Fact>
    Public Sub RulesStatusesAndCategoriesFollowTheUsersAccess()
        Dim loRoles As New BO.Roles
        loRoles.Items.Add(New BO.Role(0, "Readers", "2,3"))
        loRoles.Save()
        Dim loUsers As New BO.Users
        loUsers.Items.Add(New BO.User(0, "eve", "", "", "", loRoles.Items(0).Pk_id))
        loUsers.Save()
        Dim lcEve As String = loUsers.Item(0).Pk_id.ToString()

        Dim loRules As New BO.Rules
        loRules.Items.Add(New BO.Rule(0, "mine", "", "", "", False, False, False, "1, " & lcEve))
        loRules.Items.Add(New BO.Rule(0, "role", "", "", "", False, True, False, "Role_" & loRoles.Items(0).Pk_id))
        loRules.Items.Add(New BO.Rule(0, "other", "", "", "", False, False, False, "1"))
        loRules.Save()
        loRules.GetAllForUser("eve")
        Assert.Equal("Default;mine;role", String.Join(";", loRules.Items.Select(Function(r) r.__Name)))

        Dim loStatuses As New BO.Statuses
        loStatuses.Items.Add(New BO.Status(0, "Checked", "1", 2))
        loStatuses.Save()
        loStatuses.GetAllForUser("eve")
        Assert.Equal("New", loStatuses.Items.Single().__Name)
        loStatuses.GetAllForUser("admin")
        Assert.Equal(2, loStatuses.Count)

        Dim loCategories As New BO.Categories
        loCategories.GetAllForUser("eve")
        Assert.Equal("Contract;Invoice", String.Join(";", loCategories.Items.Select(Function(c) c.__Name)))
        ' A name no row holds finds none, also in English, whose captions the rows hold.
        loCategories.GetByName("No such category")
        Assert.Empty(loCategories.Items)
    End Sub

    <Fact>
    Public Sub LogFilterSeparatesUsersSystemEntriesAndTypes()
        Dim loLogs As New BO.Logs
        loLogs.Items.Add(New BO.Log(0, "admin", Now, 0, "login"))
        loLogs.Items.Add(New BO.Log(0, "", Now, 2, "crash"))
        loLogs.Items.Add(New BO.Log(0, "admin", Now.AddDays(-2), 1, "old"))
        loLogs.Save()
        Dim Messages = Function(tcUser As String, tlInfo As Boolean, tlDebug As Boolean, tlCritical As Boolean)
                           loLogs.GetByFilter(tcUser, Today.AddDays(-1), Now.AddMinutes(1), tlInfo, tlDebug, tlCritical)
                           Return String.Join(";", loLogs.Items.Select(Function(l) l.Message).OrderBy(Function(m) m))
                       End Function
        Assert.Equal("crash;login", Messages("Alle", True, True, True))
        Assert.Equal("crash", Messages("System-Logs", True, True, True))
        Assert.Equal("login", Messages("admin", True, True, True))
        Assert.Equal("", Messages("admin", False, True, True))
    End Sub

End Class
