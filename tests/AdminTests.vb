Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Telvanor.Kernel
Imports Telvanor.Controls
Imports Telvanor.Forms
Imports Telvanor.BusinessObjects
Imports Telvanor.Security

''' <summary>
''' The administration and settings screens of the Server role, driven as a user drives them on a
''' shown form on the UI thread; their dialogs and message boxes are answered from a UI timer.
''' </summary>
<Collection("Database")>
Public Class AdminTests
    Implements IDisposable

    Private Const FLAGS As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly maTexts As New List(Of String)
    Private moHost As Form

    Public Sub New()
        TestDb.Reset()
        Global.Telvanor.Kernel.App.AppTypeName = "Server"
        GlobalInstances.User = "admin"
        GlobalInstances.LicenseType = LicenseType.Free
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.Telvanor.Kernel.App.AppTypeName = Nothing
        GlobalInstances.User = String.Empty
    End Sub

#Region "Helpers"

    ''' <summary>Runs the body on the UI thread with the host form shown; its steps answer the message boxes.</summary>
    Private Sub OnUi(toBody As Action)
        FormsPump.OnUiThread(Sub()
                                 FormsPump.Answering = True
                                 moHost = New Form With {.StartPosition = FormStartPosition.Manual, .Size = New Size(900, 700)}
                                 Using moHost
                                     moHost.Show()
                                     toBody()
                                 End Using
                             End Sub)
    End Sub

    Private Function Host(Of T As Control)(toControl As T) As T
        moHost.Controls.Clear()
        toControl.Dock = DockStyle.Fill
        moHost.Controls.Add(toControl)
        Application.DoEvents()
        Return toControl
    End Function

    Private Shared Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Does toAction while a UI timer runs the steps in turn (each done once it returns True), so
    ''' they act inside the dialogs it opens.
    ''' </summary>
    Private Sub Run(toAction As Action, ParamArray taSteps() As Func(Of Boolean))
        Dim lnStep As Integer = 0
        Using loTimer As New Timer With {.Interval = 100}
            AddHandler loTimer.Tick, Sub()
                                         If lnStep < taSteps.Length AndAlso taSteps(lnStep)() Then lnStep += 1
                                     End Sub
            loTimer.Start()
            toAction()
            Until(Function() lnStep >= taSteps.Length)
        End Using
        Assert.Equal(taSteps.Length, lnStep)
    End Sub

    Private Shared Sub Until(toDone As Func(Of Boolean), Optional tnSeconds As Integer = 10)
        Dim ldUntil = Now.AddSeconds(tnSeconds)
        Do Until toDone() OrElse Now > ldUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A step that answers the shown message box with the button, keeping its message.</summary>
    Private Function Answer(tcButton As String) As Func(Of Boolean)
        Return Function()
                   Dim loBox = Shown(Of frmMessagebox)()
                   If loBox Is Nothing Then Return False
                   maTexts.Add(Find(loBox, "lblMessage").Text)
                   CType({Find(loBox, "btnFirst"), Find(loBox, "btnSecond")}.First(Function(b) b.Visible AndAlso b.Text = tcButton), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>A step that fills the shown user dialog (values Nothing stay) and presses tcButton.</summary>
    Private Shared Function UserDialog(tcButton As String, tcName As String, Optional tcPassword As String = Nothing, Optional tcEmail As String = Nothing) As Func(Of Boolean)
        Return Function()
                   Dim loDialog = Shown(Of frmUserEditor)()
                   If loDialog Is Nothing Then Return False
                   Dim loEditor = Find(loDialog, "UserEditor1")
                   If tcName IsNot Nothing Then Find(loEditor, "txtName").Text = tcName
                   If tcPassword IsNot Nothing Then Find(loEditor, "txtPassword").Text = tcPassword
                   If tcEmail IsNot Nothing Then Find(loEditor, "txtEmail").Text = tcEmail
                   ' Later, outside this tick: mono runs no tick of a timer within its own tick.
                   loDialog.BeginInvoke(Sub() CType(Find(loDialog, tcButton), Button).PerformClick())
                   Return True
               End Function
    End Function

    ''' <summary>A step that logs in as admin in the shown login dialog.</summary>
    Private Shared Function LogIn() As Func(Of Boolean)
        Return Function()
                   Dim loLogin = Shown(Of frmLogin)()
                   If loLogin Is Nothing Then Return False
                   Find(loLogin, "LoginTextBox").Text = "admin"
                   Find(loLogin, "PasswordTextBox").Text = "admin"
                   loLogin.BeginInvoke(Sub() CType(Find(loLogin, "OkButton"), Button).PerformClick())
                   Return True
               End Function
    End Function

    Private Shared Function MenuItem(toMain As Form, tcText As String) As ToolStripMenuItem
        Return toMain.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = tcText)
    End Function

    ''' <summary>Checks (or selects) the node of that name in a tree combo as a mouse click does.</summary>
    Private Shared Sub Pick(toCombo As TelvanorComboboxTreeView, tcName As String, Optional tlCheck As Boolean = True)
        Dim loTree As TreeView = Find(toCombo, "_TrvItems")
        Dim loNode = loTree.Nodes.Find(tcName, True)(0)
        If tlCheck Then loNode.Checked = Not loNode.Checked Else loTree.SelectedNode = loNode
        GetType(TreeView).GetMethod(If(tlCheck, "OnAfterCheck", "OnAfterSelect"), FLAGS).Invoke(loTree, {New TreeViewEventArgs(loNode, TreeViewAction.ByMouse)})
    End Sub

    Private Shared Sub SelectRow(toGrid As DataGridView, tcName As String)
        toGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Name").Value) = tcName).Selected = True
    End Sub

    Private Shared Function Names(toGrid As DataGridView, Optional tcColumn As String = "Name") As String()
        Return toGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(tcColumn).Value)).ToArray()
    End Function

#End Region

    <Fact>
    Public Sub RoleWithUsersIsEditedAndTheLastAdministratorIsKept()
        OnUi(Sub()
            Dim loEditor = Host(New RoleEditor)
            loEditor.Init(0)
            Find(loEditor, "txtName").Text = "Clerks"
            Pick(Find(loEditor, "cmbAccess"), "3")
            Assert.True(loEditor.IsValid())
            loEditor.Save()
            Dim loRoles As New Roles
            loRoles.GetAll()
            Dim loRole = loRoles.Items.Single(Function(r) r.Name = "Clerks")
            Assert.Equal("3", loRole.Category_Access)

            Dim loGrid As DataGridView = Find(loEditor, "grdItems")
            Dim lfClick = Sub(tcButton As String) CType(Find(loEditor, tcButton), ToolStripButton).PerformClick()
            Run(Sub() lfClick("btnNew"), UserDialog("btnOk", "anna", "pw1", "anna@localhost"))
            Run(Sub() lfClick("btnNew"), UserDialog("btnOk", "bert", "pw2"))
            ' A taken name is refused, the dialog stays open until cancelled.
            Run(Sub() lfClick("btnNew"), UserDialog("btnOk", "admin", "pw3"), Answer("OK"), UserDialog("btnCancel", Nothing))
            Assert.Equal({"anna", "bert"}, Names(loGrid))
            SelectRow(loGrid, "bert")
            Run(Sub() lfClick("btnEdit"), UserDialog("btnOk", Nothing, Nothing, "bert@localhost"))
            SelectRow(loGrid, "anna")
            Run(Sub() lfClick("btnDelete"), Answer("Yes"))
            Dim loUsers As New Users
            loUsers.GetByRoleID(loRole.Pk_id)
            Assert.Equal({"bert"}, loUsers.Items.Select(Function(u) u.Name))
            Assert.Equal("bert@localhost", loUsers.Items(0).Email)
            Assert.True(loUsers.IsLogin("bert", "pw2"))

            ' The administrator role's only user stays; an empty role name is refused.
            loEditor.Init(1)
            SelectRow(loGrid, "admin")
            Run(Sub() lfClick("btnDelete"), Answer("Yes"), Answer("OK"))
            Find(loEditor, "txtName").Text = ""
            Run(Sub() Assert.False(loEditor.IsValid()), Answer("OK"))
            loUsers.GetAll()
            Assert.Equal({"admin", "bert"}, loUsers.Items.Select(Function(u) u.Name))
            Assert.Equal({"A user with this name already exists.", "Do you want to delete the user?", "Do you want to delete the user?",
                          "At least one administrator is required.", "The role name is required."}, maTexts)
        End Sub)
    End Sub

    <Theory>
    <InlineData(LicenseType.Demo, 0, False)>
    <InlineData(LicenseType.Pro, 3, True)>
    <InlineData(LicenseType.Pro, 4, False)>
    <InlineData(LicenseType.Full, 9, True)>
    Public Sub NewUsersStayWithinTheLicence(tnLicense As LicenseType, tnMoreUsers As Integer, tlCanAdd As Boolean)
        OnUi(Sub()
            Dim loUsers As New Users
            For lnUser As Integer = 1 To tnMoreUsers
                loUsers.Add().Name = "user" & lnUser
            Next
            loUsers.Save()
            GlobalInstances.LicenseType = tnLicense
            Dim loEditor = Host(New RoleEditor)
            loEditor.Init(4)
            Assert.Equal(tlCanAdd, CType(Find(loEditor, "btnNew"), ToolStripButton).Enabled)
        End Sub)
    End Sub

    <Fact>
    Public Sub RuleTakesAUsersMailAndAConditionTheValidatorEvaluates()
        OnUi(Sub()
            Dim loUsers As New Users
            loUsers.GetById(1)
            loUsers.Items(0).Email = "admin@localhost"
            loUsers.Items(0).Output_Directory = "/tmp/admin-out"
            loUsers.Save()
            Dim loEditor = Host(New RuleEditor)
            loEditor.Init(0, GlobalInstances.User)
            Find(loEditor, "txtName").Text = "Invoices"
            Pick(Find(loEditor, "cmbUsers"), "1", False)
            Find(loEditor, "chkUseOutputDirectory").Checked = True
            ' The root row's "+" adds a condition; its "+" an operand, whose "+" the next condition.
            Dim loConditions As ConditionEditor = Find(loEditor, "ConditionEditor1")
            Dim lfBoxes = Function() CType(Find(loConditions, "tblContainer"), TableLayoutPanel).Controls.Cast(Of Control).OrderBy(Function(c) CType(Find(loConditions, "tblContainer"), TableLayoutPanel).GetRow(c)).ToList()
            CType(Find(lfBoxes()(0), "btnAddCondition"), Button).PerformClick()
            CType(lfBoxes()(1), Conditionbox).Value = "invoice"
            CType(Find(lfBoxes()(1), "btnAddOperand"), Button).PerformClick()
            ' An operand row needs And or Or.
            Assert.False(loConditions.IsValid())
            CType(lfBoxes()(2), Logicalbox).Operand = LogicalOperands.Or
            CType(Find(lfBoxes()(2), "btnAddCondition"), Button).PerformClick()
            CType(lfBoxes()(3), Conditionbox).Condition = Condition.RegExp
            CType(lfBoxes()(3), Conditionbox).Value = "contract \d+"
            Assert.True(loEditor.IsValid() AndAlso loConditions.IsValid())
            loEditor.Save()

            Dim loRules As New Rules
            loRules.GetAll()
            Dim loRule As Rule = loRules.Items.Cast(Of Rule).Single(Function(r) r.Name = "Invoices")
            Assert.Equal(("admin@localhost", "/tmp/admin-out", True, False, "1"), (loRule.Email, loRule.Output_Directory, loRule.Use_Output_Directory, loRule.Use_Email, loRule.Access))
            Assert.True(Validator.IsValid("an invoice", loRule.Condition))
            Assert.True(Validator.IsValid("contract 42", loRule.Condition))
            Assert.False(Validator.IsValid("a letter", loRule.Condition))

            ' An empty name is refused.
            loEditor.Init(loRule.Pk_id)
            Assert.Equal(loRule.Condition.TrimEnd(), loConditions.GetCondition().TrimEnd())
            Find(loEditor, "txtName").Text = ""
            Run(Sub() Assert.False(loEditor.IsValid()), Answer("OK"))
            Assert.Equal({"The name is required."}, maTexts)
        End Sub)
    End Sub

    ''' <summary>
    ''' The Server role runs without a user: its rule editor asks for the login, so that the access
    ''' tree lists the roles and their users.
    ''' </summary>
    <Fact>
    Public Sub ServerRoleLogsInBeforeTheRuleEditorSoItsAccessTreeListsRolesAndUsers()
        OnUi(Sub()
            GlobalInstances.User = String.Empty
            Dim laNodes As String() = Nothing
            Using loMain As New Global.App.Layout.MainForm
                Run(Sub() MenuItem(loMain, "Rules").DropDownItems(0).PerformClick(), LogIn(),
                    Function()
                        Dim loDialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Rule")
                        If loDialog Is Nothing Then Return False
                        Dim loTree As TreeView = Find(Find(loDialog.Controls.OfType(Of RuleEditor).Single(), "cmbAccess"), "_TrvItems")
                        laNodes = loTree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n.Name}.Concat(n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Name))).ToArray()
                        loDialog.Close()
                        Return True
                    End Function)
            End Using
            Assert.Equal({"Role_1", "1"}, laNodes)
            Assert.Equal("admin", GlobalInstances.User)
        End Sub)
    End Sub

    ''' <summary>
    ''' Save in an editor's dialog checks the entry first: a refused entry keeps the dialog open,
    ''' so the name can be typed in and saved.
    ''' </summary>
    <Fact>
    Public Sub EditorDialogStaysOpenWhenItsCheckFails()
        OnUi(Sub()
            Dim loDialog As Form = Nothing
            Dim Save = Function(tcName As String) As Boolean
                           Find(loDialog.Controls.OfType(Of RoleEditor).Single(), "txtName").Text = tcName
                           loDialog.BeginInvoke(Sub() loDialog.Controls.OfType(Of Button).Single().PerformClick())
                           Return True
                       End Function
            Using loMain As New Global.App.Layout.MainForm
                Run(Sub() MenuItem(loMain, "Roles and users").DropDownItems(0).PerformClick(),
                    Function()
                        loDialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Role")
                        Return loDialog IsNot Nothing AndAlso Save("")
                    End Function,
                    Answer("OK"),
                    Function() loDialog.Visible AndAlso Save("Clerks"),
                    Function() Not loDialog.Visible)
            End Using
            Assert.Equal({"The role name is required."}, maTexts)
            Dim loRoles As New Roles
            loRoles.GetAll()
            Assert.Contains("Clerks", loRoles.Items.Select(Function(r) r.Name))
        End Sub)
    End Sub

    <Fact>
    Public Sub StatusesAreSavedAndListedPerCategory()
        OnUi(Sub()
            For Each lcName In {"Paid", "Open"}
                Dim loEditor = Host(New StatusEditor)
                loEditor.Init(0, "", 3)
                Find(loEditor, "txtName").Text = lcName
                Pick(Find(loEditor, "cmbAccess"), "Role_1")
                Assert.True(loEditor.IsValid())
                loEditor.Save()
            Next
            Dim loStatuses = Host(New TelvanorComboboxStatuses)
            loStatuses.Init(3)
            Assert.Equal({"Paid", "Open"}, loStatuses.Nodes.Select(Function(n) n.Text))
            loStatuses.Init(1)
            Assert.Equal({"New"}, loStatuses.Nodes.Select(Function(n) n.Text))
            Dim loAll As New Statuses
            loAll.GetAll()
            Assert.Equal("1", CType(loAll.Items.Last(), Status).Access)
        End Sub)
    End Sub

    ''' <summary>
    ''' Writes the role's INI sections (the program's first start), runs toBody with the settings
    ''' editor built and puts the previous INI back. The refused licence is answered.
    ''' </summary>
    Private Sub WithIni(Of T As Control)(tcRole As String, taSections As String(), toBody As Action(Of T))
        Dim lcIni = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Configurator).Assembly.CodeBase).LocalPath), "settings.ini")
        Dim lcSaved = If(File.Exists(lcIni), File.ReadAllText(lcIni), Nothing)
        Dim loContext = Threading.SynchronizationContext.Current
        Global.Telvanor.Kernel.App.AppTypeName = tcRole
        Try
            File.WriteAllLines(lcIni, {"[General]", "Language=English"}.Concat(taSections.Select(Function(c) "[" & c & "]")))
            GlobalInstances.Configurator = New Configurator(True) With {.ConnectionString = TestDb.ConnectionString, .EmailPassword = "", .InputDirectory = "/tmp/admin-in", .OutputDirectory = "/tmp/admin-out"}
            GlobalInstances.Configurator.Save()
            ' The editor's own first configurator reads the INI and checks the licence.
            ' Its answer comes to this thread, as in the program.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Dim loEditor As T = Refused(Function() Host(Activator.CreateInstance(Of T)()))
            CType(Find(Find(loEditor, If(tcRole = "Server", "vp_TempConfig", "configWorker")), "_LicenseTimer"), Timer).Enabled = False
            toBody(loEditor)
        Finally
            Threading.SynchronizationContext.SetSynchronizationContext(loContext)
            GlobalInstances.StopApp = False
            If lcSaved Is Nothing Then File.Delete(lcIni) Else File.WriteAllText(lcIni, lcSaved)
        End Try
    End Sub

    ''' <summary>Makes what checks the licence and closes the refusal box that follows.</summary>
    Private Shared Function Refused(Of T)(toMake As Func(Of T)) As T
        Dim loBox As Form = Nothing
        Using loCloser As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler loCloser.Tick, Sub()
                                          loBox = Shown(Of frmMessagebox)()
                                          If loBox IsNot Nothing Then loBox.Close()
                                      End Sub
            Refused = toMake()
            Until(Function() loBox IsNot Nothing, 5)
        End Using
    End Function

    ''' <summary>The configurator of the next start, without its licence timer.</summary>
    Private Shared Function NextStart() As Configurator
        Dim loNext = Refused(Function() New Configurator(False))
        CType(Find(loNext, "_LicenseTimer"), Timer).Enabled = False
        Return loNext
    End Function

    <Fact>
    Public Sub ServerSettingsAreCheckedSavedAndReadBackOnTheNextStart()
        OnUi(Sub()
            WithIni(Of SettingsEditor)("Server", {"Database", "Directories", "Mail"},
                Sub(loEditor)
                    loEditor.Init(GlobalInstances.Configurator)
                    Dim loWorkflow = Find(loEditor, "WorkflowSettingsEditor1")
                    Find(loWorkflow, "txtInputDirectory").Text = ""
                    Run(Sub() Assert.False(loEditor.IsValid()), Answer("OK"))
                    Find(loWorkflow, "txtInputDirectory").Text = "/tmp/admin-in2"
                    Find(loWorkflow, "txtSmtpPort").Text = "10025"
                    Assert.Equal("/tmp/admin-in", GlobalInstances.Configurator.InputDirectory)
                    Assert.True(loEditor.IsValid())
                    loEditor.Save()
                    GlobalInstances.Configurator.Save()
                    Dim loNext = NextStart()
                    Assert.Equal(("/tmp/admin-in2", "10025", TestDb.ConnectionString), (loNext.InputDirectory, loNext.SmtpPort, loNext.ConnectionString.Replace(";SslMode=None", "")))
                End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub WebSettingsRefuseABadAddressAndAreReadBack()
        OnUi(Sub()
            Dim lcTools = Path.Combine(Path.GetTempPath(), "admin-tools")
            ' The editor puts "LibreOffice" after a folder not ending so.
            Directory.CreateDirectory(Path.Combine(lcTools, "LibreOffice", "program"))
            File.WriteAllText(Path.Combine(lcTools, "LibreOffice", "program", "python.exe"), "")
            File.WriteAllText(Path.Combine(lcTools, "convert.exe"), "")
            WithIni(Of SettingsEditorWeb)("WebServer", {"Database", "Network", "Tools"},
                Sub(loEditor)
                    loEditor.Init(GlobalInstances.Configurator)
                    Dim loWeb = Find(loEditor, "WebSettingsEditor1")
                    Dim loTools = Find(loEditor, "ThirdPartySoftwareEditor1")
                    Find(loTools, "txtLibreOffice").Text = lcTools
                    Find(loTools, "txtImageMagick").Text = lcTools
                    Find(loWeb, "txtPort").Text = "8080"
                    Find(loWeb, "txtIP").Text = "300.1.2.3"
                    Assert.All({Find(loTools, "txtImageMagick"), Find(loWeb, "txtPort")}, Sub(c) Assert.True(FormsPump.OnScreen(c)))
                    Assert.False(loEditor.IsValid())
                    Find(loWeb, "txtIP").Text = "127.0.0.1"
                    Assert.True(loEditor.IsValid())
                    loEditor.Save()
                    GlobalInstances.Configurator.Save()
                    Dim loNext = NextStart()
                    Assert.Equal(("127.0.0.1", "8080", lcTools), (loNext.IP, loNext.Port, loNext.ImageMagick))
                End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub PreferencesStoreTheChosenLanguageAndApplyTheSkinAtOnce()
        OnUi(Sub()
            Dim lnMode = GlobalInstances.KryptonManager.GlobalPaletteMode
            Dim loConfigurator As New Configurator(True) With {.Language = Languages.Languages.English}
            Dim loEditor = Host(New PreferencesEditor)
            loEditor.Init(loConfigurator)
            Run(Sub() Pick(Find(loEditor, "cmbLanguage"), "de-DE", False), Answer("OK"))
            Assert.Equal(Languages.Languages.German, loConfigurator.Language)
            Try
                GlobalInstances.KryptonManager.GlobalPaletteMode = Krypton.Toolkit.PaletteModeManager.Microsoft365Blue
                Pick(Find(loEditor, "cmbSkin"), CInt(Krypton.Toolkit.PaletteModeManager.Office2010Black).ToString(), False)
                Assert.Equal(Krypton.Toolkit.PaletteModeManager.Office2010Black, GlobalInstances.KryptonManager.GlobalPaletteMode)
                Dim loPalette = GlobalInstances.KryptonManager.GlobalPalette
                Pick(Find(loEditor, "cmbSkin"), "Asphalt", False)
                Assert.Equal((Krypton.Toolkit.PaletteModeManager.Custom, "Asphalt"), (loConfigurator.Palette, loConfigurator.PaletteCustomName))
                Assert.NotSame(loPalette, GlobalInstances.KryptonManager.GlobalPalette)
                Assert.True(loEditor.IsDirty)
                ' The next screen opened shows the palette's colours.
                Using loNext As New Global.App.Layout.PreferencesForm
                    Dim lnHandle = loNext.Handle
                    Assert.Equal((&H3C3F41, &HE6E6E6), (loNext.BackColor.ToArgb And &HFFFFFF, loNext.ForeColor.ToArgb And &HFFFFFF))
                End Using
            Finally
                GlobalInstances.KryptonManager.GlobalPaletteMode = lnMode
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub LogsAreFilteredByUserTypeAndDateAndShowTheirDetails()
        OnUi(Sub()
            Dim loUsers As New Users
            loUsers.Add().Name = "bert"
            loUsers.Save()
            Dim loLogs As New Global.Telvanor.BusinessObjects.Logs
            loLogs.Items.AddRange({New Log(0, "admin", Now, 0, "admin info"), New Log(0, "bert", Now, 2, "bert failure"),
                                   New Log(0, "", Now, 1, "system debug"), New Log(0, "admin", Now.AddDays(-3), 0, "admin old")})
            loLogs.Save()
            Dim loViewer = Host(New LogViewer)
            loViewer.Init()
            Dim loUsersBox As ToolStripComboBox = Find(loViewer, "cmbUsers")
            Dim loGrid As DataGridView = Find(loViewer, "grdItems")
            Dim lfRows = Function() String.Join(",", loGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Details").Value))
            Assert.Equal({"Alle", "System-Logs", "admin", "bert"}, loUsersBox.Items.Cast(Of Object).Select(Function(i) CStr(i.Value)))
            Assert.Equal({"admin info", "bert failure", "system debug"}, lfRows().Split(","c).OrderBy(Function(c) c))
            CType(Find(loViewer, "btnCritical"), ToolStripButton).PerformClick()
            Assert.DoesNotContain("bert failure", lfRows())
            loUsersBox.SelectedIndex = 2
            Assert.Equal("admin info", lfRows())
            Run(Sub() CType(Find(loViewer, "btnDateSpan"), ToolStripButton).PerformClick(),
                Function()
                    Dim loRange = Shown(Of frmDateRange)()
                    If loRange Is Nothing Then Return False
                    CType(Find(loRange, "dtpFrom"), DateTimePicker).Value = Today.AddDays(-5)
                    loRange.BeginInvoke(Sub() CType(Find(loRange, "btnOk"), Button).PerformClick())
                    Return True
                End Function)
            Assert.Equal("admin info,admin old", lfRows())
            loGrid.Rows(1).Selected = True
            GetType(DataGridView).GetMethod("OnCellClick", FLAGS).Invoke(loGrid, {New DataGridViewCellEventArgs(0, 1)})
            Assert.Equal("admin old", Find(loViewer, "txtMessage").Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub CacheShowsOnePiePerCategoryAndIsClearedAfterConfirmation()
        OnUi(Sub()
            Dim loDocuments As New Documents
            For lnDocument As Integer = 1 To 4
                loDocuments.Items.Add(New Document With {.Name = "doc", .Fk_Category = 2})
            Next
            loDocuments.Save()
            ' The cache folder holds files named by document id; another name is no item.
            Dim lcCache = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), SysPath.CachePathName)
            Directory.CreateDirectory(lcCache)
            File.WriteAllText(Path.Combine(lcCache, loDocuments.Items(0).__Pk_id & ".pdf"), "")
            File.WriteAllText(Path.Combine(lcCache, "notes.txt"), "")
            Dim lfCharts = Function(toViewer As CacheViewer)
                               Until(Function() CType(Find(toViewer, "btnRefresh"), ToolStripButton).Enabled)
                               Return CType(Find(toViewer, "pnlCharts"), Control).Controls.Cast(Of PieChart).Select(Function(c) (c.Caption, c.Segment, c.Total, c.InCache)).ToArray()
                           End Function
            Global.Telvanor.Kernel.App.AppTypeName = "Client"
            Using loMain As New Global.App.Layout.MainForm
                Run(Sub() loMain.Show(), LogIn())
                MenuItem(loMain, "Cache").PerformClick()
                Dim loViewer As CacheViewer = Find(loMain, "_Cache")
                Assert.Equal({("Contract", 25, "4", "1")}, lfCharts(loViewer))
                Run(Sub() CType(Find(loViewer, "btnClearCache"), ToolStripButton).PerformClick(), Answer("Yes"))
                Until(Function() CType(Find(loViewer, "btnClearCache"), ToolStripButton).Enabled)
                Assert.Empty(Directory.GetFiles(lcCache))
                Assert.Empty(lfCharts(loViewer))
            End Using
            ' Category 3 has no documents: its share is 0, not an overflow that stops the charts.
            Dim loEmpty = Host(New CacheViewer)
            loEmpty.Init(New Dictionary(Of Integer, CacheItem) From {{0, New CacheItem With {.CategoryId = 3}}})
            Assert.Equal({("Invoice", 0, "0", "1")}, lfCharts(loEmpty))
        End Sub)
    End Sub

    <Fact>
    Public Sub TasksGridFollowsTheServersTasks()
        OnUi(Sub()
            GlobalInstances.Tasks = New List(Of Global.Telvanor.Reflection.Reflection.Telvanor.Controls.__taskforgrid)
            Try
                Dim loViewer = Host(New TasksViewer)
                Dim loGrid As DataGridView = Find(loViewer, "grdItems")
                For Each lcName In {"a.png", "b.pdf"}
                    GlobalInstances.Tasks.Add(New TaskForGrid With {.Name = lcName, .Type = "PNG"})
                Next
                Until(Function() loGrid.Rows.Count = 2)
                Assert.Equal({"a.png", "b.pdf"}, Names(loGrid, "colName"))
                GlobalInstances.Tasks.RemoveAt(0)
                Until(Function() loGrid.Rows.Count = 1)
                Assert.Equal({"b.pdf"}, Names(loGrid, "colName"))
            Finally
                GlobalInstances.Tasks = Nothing
            End Try
        End Sub)
    End Sub

End Class
