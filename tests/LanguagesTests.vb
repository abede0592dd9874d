Imports Xunit
Imports L = Telvanor.Languages

Public Class LanguagesTests

    <Theory>
    <InlineData(L.Languages.Russian, "Сохранить", "Архив", "Все")>
    <InlineData(L.Languages.English, "Save", "Archive", "All")>
    <InlineData(L.Languages.German, "Speichern", "Archiv", "Alle")>
    <InlineData(L.Languages.Belorussian, "Захаваць", "Архіў", "Усе")>
    <InlineData(L.Languages.Ukranian, "Зберегти", "Архів", "Усі")>
    <InlineData(L.Languages.Spanish, "Guardar", "Archivo", "Todos")>
    Public Sub GetCaptionTranslatesPhrasesCategoriesAndRolesPerLanguage(toLanguage As L.Languages, tcSave As String, tcArchive As String, tcAll As String)
        Dim loTranslator As New L.Translator()
        Assert.Equal(tcSave, loTranslator.GetCaption("Save", toLanguage))
        Assert.Equal("No such phrase", loTranslator.GetCaption("No such phrase", toLanguage))
        Assert.Equal("", loTranslator.GetCaption("", toLanguage))
        Assert.Equal(tcArchive, loTranslator.GetCaption(L.CategoriesCaptions.Archive, toLanguage))
        Assert.Equal(tcAll, loTranslator.GetCaption(L.RolesCaptions.All, toLanguage))
    End Sub

    <Fact>
    Public Sub EnglishCaptionsAreTheSeededNames()
        Dim loTranslator As New L.Translator()
        Dim lcCategories = {L.CategoriesCaptions.DocumentsCategory, L.CategoriesCaptions.System, L.CategoriesCaptions.Software, L.CategoriesCaptions.Basic, L.CategoriesCaptions.Contract, L.CategoriesCaptions.Invoice, L.CategoriesCaptions.Cache}
        Assert.Equal({"Document categories", "System", "Software", "Basic", "Contract", "Invoice", "Cache"}, lcCategories.Select(Function(c) loTranslator.GetCaption(c, L.Languages.English)))
        Dim lcRoles = {L.RolesCaptions.Roles, L.RolesCaptions.Administrator, L.RolesCaptions.Supervisor, L.RolesCaptions.Manager, L.RolesCaptions.User, L.RolesCaptions.Undefined}
        Assert.Equal({"Roles", "Administrator", "Supervisor", "Manager", "User", "Undefined"}, lcRoles.Select(Function(r) loTranslator.GetCaption(r, L.Languages.English)))
        Assert.Equal("Проверка пройдена. Сохраните изменения.", loTranslator.GetCaption("Проверка пройдена. Сохраните изменения.", L.Languages.Russian))
    End Sub

    <Fact>
    Public Sub UnsupportedTypesValuesAndLanguagesThrow()
        Dim loTranslator As New L.Translator()
        Assert.Throws(Of Exception)(Function() loTranslator.GetCaption(CObj(42), L.Languages.English))
        Assert.Throws(Of Exception)(Function() loTranslator.GetCaption(L.RolesCaptions.User, L.Languages.French))
        For Each loLanguage In {L.Languages.Russian, L.Languages.German, L.Languages.Belorussian, L.Languages.Ukranian, L.Languages.Spanish}
            Assert.Throws(Of Exception)(Function() loTranslator.GetCaption(CType(99, L.CategoriesCaptions), loLanguage))
            Assert.Throws(Of Exception)(Function() loTranslator.GetCaption(CType(99, L.RolesCaptions), loLanguage))
        Next
    End Sub

End Class
