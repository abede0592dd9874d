Imports Telvanor.Kernel
Imports Telvanor.Controls
Imports Telvanor.Forms
Imports Telvanor.Types

''' <summary>
''' Main window: a menu with the screens of the running role, shown in the panel below or as
''' dialogs. It closes once GlobalInstances.StopApp is set.
''' </summary>
Public Class MainForm
    Inherits Form

    Private _AppType As AppType = Telvanor.Kernel.App.GetAppType()
    Friend WithEvents mnuMain As New MenuStrip
    Private pnlScreen As New Panel With {.Dock = DockStyle.Fill}
    Private WithEvents tmrStop As New Timer With {.Interval = 1000, .Enabled = True}
    Private WithEvents tmrQueue As Timer
    Private _OcrEngine As New OcrEngine
    Private _QueueTask As Task
    Private _QueueDocument As Global.Telvanor.Reflection.Reflection.Telvanor.BusinessObjects.__document
    Private WithEvents cmbCategories As TelvanorComboboxCategories
    Private _Documents As DocumentsEditor
    Private WithEvents _Cache As CacheViewer
    Private _CacheItems As New Dictionary(Of Integer, Telvanor.BusinessObjects.CacheItem)
    Private WithEvents _Region As ScreenRegionSelector
    Private WithEvents _Window As WindowSelector
    Private cmbSource As New ToolStripComboBox
    Private cmbTarget As New ToolStripComboBox
    Friend picCapture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Friend txtRecognized As New TextBox With {.Dock = DockStyle.Bottom, .Multiline = True, .Height = 120, .ScrollBars = ScrollBars.Vertical}
    Friend txtTranslated As New TextBox With {.Dock = DockStyle.Bottom, .Multiline = True, .Height = 120, .ScrollBars = ScrollBars.Vertical}

    Public Sub New()
        ' The role's name as the command line gives it; its aliases share the value.
        Me.Text = "Telvanor " & If(Me._AppType = AppType.Client, "Client", Telvanor.Kernel.App.AppTypeName)
        Me.Size = New Size(1000, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(Me.pnlScreen)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Select Case Me._AppType
            Case AppType.Client
                AddItem("Documents", AddressOf ShowDocuments)
                AddItem("Settings", AddressOf ShowSettings)
                AddItem("Logs", AddressOf ShowLogs)
                AddItem("Cache", AddressOf ShowCache)
            Case AppType.Server
                AddItem("Tasks", Sub() ShowScreen(New TasksViewer))
                AddItem("Logs", AddressOf ShowLogs)
                AddRecordsItem("Roles and users", Function() LoadAll(New Telvanor.BusinessObjects.Roles), AddressOf EditRole)
                AddRecordsItem("Rules", Function() LoadAll(New Telvanor.BusinessObjects.Rules), AddressOf EditRule)
                AddRecordsItem("Statuses", Function() LoadAll(New Telvanor.BusinessObjects.Statuses), AddressOf EditStatus)
                AddItem("Documents", AddressOf ShowDocuments)
                AddItem("Settings", AddressOf ShowSettings)
                AddItem("Cache", AddressOf ShowCache)
            Case AppType.WebServer
                AddItem("Settings", AddressOf ShowSettingsWeb)
            Case AppType.Screenshot
                ' A selector freezes the screen once, so each capture takes a new one.
                AddItem("Capture region", Sub()
                                              Me._Region = New ScreenRegionSelector
                                              StartCapture(Me._Region)
                                          End Sub)
                AddItem("Capture window", Sub()
                                              Me._Window = New WindowSelector
                                              StartCapture(Me._Window)
                                          End Sub)
                For Each loCombo As ToolStripComboBox In {Me.cmbSource, Me.cmbTarget}
                    loCombo.DropDownStyle = ComboBoxStyle.DropDownList
                    ' The source offers only the languages that OCR has a Tesseract code for.
                    loCombo.Items.AddRange([Enum].GetNames(GetType(TranslatorLanguages)).Where(Function(n) loCombo Is Me.cmbTarget OrElse
                        Converter.LanguageToTesseractLanguage([Enum].Parse(GetType(TranslatorLanguages), n)) <> "").ToArray())
                    Me.mnuMain.Items.Add(loCombo)
                Next
                Me.cmbSource.SelectedItem = TranslatorLanguages.en.ToString()
                Me.cmbTarget.SelectedItem = TranslatorLanguages.de.ToString()
                AddItem("Preferences", AddressOf ShowPreferences)
                ShowScreen(Me.picCapture, Me.txtRecognized, Me.txtTranslated)
        End Select
        AddItem("About", Sub()
                             Using loAbout As New frmAbout
                                 loAbout.ShowDialog(Me)
                             End Using
                         End Sub)
    End Sub

#Region "Start and stop"

    ''' <summary>
    ''' Client: log in first (Cancel ends the program). Server: start the processing.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Me._AppType = AppType.Client AndAlso Not LogIn() Then
            Me.Close()
            Return
        End If
        If Me._AppType = AppType.Server Then
            GlobalInstances.FileWatcher = New FileWatcher
            GlobalInstances.MailTimer.Enabled = True
            Me.tmrQueue = New Timer With {.Interval = 1000, .Enabled = True}
            ShowScreen(New TasksViewer)
        End If
    End Sub

    ''' <summary>
    ''' Sets GlobalInstances.User and UserId from frmLogin; False when it is cancelled.
    ''' </summary>
    Private Function LogIn() As Boolean
        Using loLogin As New frmLogin
            If loLogin.ShowDialog() <> DialogResult.OK Then Return False
            GlobalInstances.User = loLogin.GetUser()
        End Using
        Dim loUsers As New Telvanor.BusinessObjects.Users
        loUsers.GetByName(GlobalInstances.User)
        If loUsers.Count > 0 Then GlobalInstances.UserId = loUsers.Items(0).Pk_id
        Me.Text &= " - " & GlobalInstances.User
        Return True
    End Function

    Private Sub tmrStop_Tick(sender As Object, e As System.EventArgs) Handles tmrStop.Tick
        If GlobalInstances.StopApp Then Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the queued documents to the OCR engine one by one; a document leaves the queue once
    ''' processed, so the tasks timer does not queue it twice meanwhile.
    ''' </summary>
    Private Sub tmrQueue_Tick(sender As Object, e As System.EventArgs) Handles tmrQueue.Tick
        If Me._QueueTask IsNot Nothing Then
            If Not Me._QueueTask.IsCompleted Then Return
            GlobalInstances.Queue.Remove(Me._QueueDocument)
            ' OcrEngine removes the task row once done; a failed run leaves it, which would stop the tasks timer.
            SyncLock GlobalInstances.Lock
                GlobalInstances.Tasks.RemoveAll(Function(t) t.__Id = Me._QueueDocument.__Pk_id)
            End SyncLock
            Me._QueueTask = Nothing
        End If
        If GlobalInstances.Queue.Count = 0 Then Return
        Dim loDocument = GlobalInstances.Queue(0)
        Me._QueueDocument = loDocument
        ' The document is locked and shown in the task list while OcrEngine runs (it unlocks both).
        Dim laSource = loDocument.__Source.Split("|"c)
        Call New Telvanor.BusinessObjects.Documents().TryLock(loDocument.__Pk_id, GlobalInstances.UserId)
        SyncLock GlobalInstances.Lock
            GlobalInstances.Tasks.Add(New TaskForGrid With {.Id = loDocument.__Pk_id, .Name = loDocument.__Name, .Type = loDocument.__Type,
                                      .SourceType = laSource(0), .Source = laSource.Last(), .Created_Date = loDocument.__Created_Date})
        End SyncLock
        Me._QueueTask = Task.Run(Sub() Me._OcrEngine.ExecuteFile(loDocument))
    End Sub

#End Region

#Region "Screens"

    Private Sub AddItem(tcText As String, toOpen As Action)
        Me.mnuMain.Items.Add(tcText, Nothing, Sub() toOpen())
    End Sub

    ''' <summary>
    ''' A menu of the stored records (read when it opens) and a new one, each opening toOpen.
    ''' </summary>
    Private Sub AddRecordsItem(tcText As String, toLoad As Func(Of IEnumerable), toOpen As Action(Of Integer))
        Dim loItem As New ToolStripMenuItem(tcText)
        loItem.DropDownItems.Add("New", Nothing, Sub() toOpen(0))
        AddHandler loItem.DropDownOpening, Sub()
                                               loItem.DropDownItems.Clear()
                                               loItem.DropDownItems.Add("New", Nothing, Sub() toOpen(0))
                                               For Each loRecord In toLoad()
                                                   Dim lnId As Integer = loRecord.Pk_id
                                                   loItem.DropDownItems.Add(CStr(loRecord.Name), Nothing, Sub() toOpen(lnId))
                                               Next
                                           End Sub
        Me.mnuMain.Items.Add(loItem)
    End Sub

    Private Function LoadAll(toRecords As Object) As IEnumerable
        toRecords.GetAll()
        Return toRecords.Items
    End Function

    Friend Sub ShowScreen(ParamArray toControls() As Control)
        For Each loOld As Control In Me.pnlScreen.Controls.Cast(Of Control).ToList()
            Me.pnlScreen.Controls.Remove(loOld)
            If Not {Me.picCapture, Me.txtRecognized, Me.txtTranslated}.Contains(loOld) Then loOld.Dispose()
        Next
        ' The first control fills; the later ones dock first.
        toControls(0).Dock = DockStyle.Fill
        Me.pnlScreen.Controls.AddRange(toControls)
    End Sub

    ''' <summary>
    ''' Shows toEditor in a dialog; Save closes it and runs toSave once toIsValid passes, and
    ''' keeps it open when the check fails.
    ''' </summary>
    Private Sub EditInDialog(toEditor As Control, tcTitle As String, toIsValid As Func(Of Boolean), toSave As Action)
        Using loDialog As New Form With {.Text = tcTitle, .Size = New Size(760, 560), .StartPosition = FormStartPosition.CenterParent}
            toEditor.Dock = DockStyle.Fill
            loDialog.Controls.Add(toEditor)
            Dim loSave As New Button With {.Text = "Save", .Dock = DockStyle.Bottom}
            AddHandler loSave.Click, Sub() If toIsValid() Then loDialog.DialogResult = DialogResult.OK
            loDialog.Controls.Add(loSave)
            If loDialog.ShowDialog(Me) = DialogResult.OK Then toSave()
        End Using
    End Sub

    Private Sub ShowDocuments()
        Me._Documents = New DocumentsEditor
        Me.cmbCategories = New TelvanorComboboxCategories With {.Dock = DockStyle.Top}
        ShowScreen(Me._Documents, Me.cmbCategories)
        Me.cmbCategories.Init()
        Me._Documents.Init(0)
    End Sub

    Private Sub cmbCategories_Changed(sender As Object, e As TreeViewEventArgs) Handles cmbCategories.Changed
        Me._Documents.Init(Me.cmbCategories.GetCategoryId())
    End Sub

    Private Sub ShowLogs()
        Dim loLogs As New LogViewer
        ShowScreen(loLogs)
        loLogs.Init()
    End Sub

    Private Sub ShowCache()
        Me._Cache = New CacheViewer
        ShowScreen(Me._Cache)
        _Cache_RefreshCache()
    End Sub

    ''' <summary>
    ''' The cached items are the files of the cache folder named by a document's id.
    ''' </summary>
    Private Sub _Cache_RefreshCache() Handles _Cache.RefreshCache
        Me._CacheItems.Clear()
        Dim lcFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), SysPath.CachePathName)
        If IO.Directory.Exists(lcFolder) Then
            For Each lcFile In IO.Directory.GetFiles(lcFolder, SysPath.CacheSearchPattern, IO.SearchOption.AllDirectories)
                Dim lnId As Integer
                If Not Integer.TryParse(IO.Path.GetFileNameWithoutExtension(lcFile), lnId) OrElse Me._CacheItems.ContainsKey(lnId) Then Continue For
                Dim loDocuments As New Telvanor.BusinessObjects.Documents
                loDocuments.GetByIdWithoutContent(lnId)
                If loDocuments.Count > 0 Then Me._CacheItems.Add(lnId, New Telvanor.BusinessObjects.CacheItem With {.CategoryId = loDocuments.Items(0).__Fk_Category})
            Next
        End If
        Me._Cache.Init(Me._CacheItems)
    End Sub

    Private Sub ShowSettings()
        Dim loSettings As New SettingsEditor With {.ClientMode = (Me._AppType = AppType.Client)}
        loSettings.Init(GlobalInstances.Configurator)
        EditInDialog(loSettings, "Settings", AddressOf loSettings.IsValid, Sub()
                                                                              loSettings.Save()
                                                                              GlobalInstances.Configurator.Save()
                                                                          End Sub)
    End Sub

    Private Sub ShowSettingsWeb()
        Dim loSettings As New SettingsEditorWeb
        loSettings.Init(GlobalInstances.Configurator)
        EditInDialog(loSettings, "Settings", AddressOf loSettings.IsValid, Sub()
                                                                              loSettings.Save()
                                                                              GlobalInstances.Configurator.Save()
                                                                          End Sub)
    End Sub

    Private Sub EditRole(tnId As Integer)
        Dim loEditor As New RoleEditor
        loEditor.Init(tnId)
        EditInDialog(loEditor, "Role", AddressOf loEditor.IsValid, AddressOf loEditor.Save)
    End Sub

    Private Sub EditRule(tnId As Integer)
        ' The access tree lists the roles and users that the logged-in user may see.
        If GlobalInstances.User = "" AndAlso Not LogIn() Then Return
        Dim loEditor As New RuleEditor
        loEditor.Init(tnId, GlobalInstances.User)
        EditInDialog(loEditor, "Rule", AddressOf loEditor.IsValid, AddressOf loEditor.Save)
    End Sub

    Private Sub EditStatus(tnId As Integer)
        If GlobalInstances.User = "" AndAlso Not LogIn() Then Return
        Dim loEditor As New StatusEditor
        loEditor.Init(tnId, GlobalInstances.User)
        EditInDialog(loEditor, "Status", AddressOf loEditor.IsValid, AddressOf loEditor.Save)
    End Sub

    Private Sub ShowPreferences()
        Using loPreferences As New PreferencesForm
            If loPreferences.ShowDialog(Me) = DialogResult.OK Then GlobalInstances.Configurator.Save()
        End Using
    End Sub

#End Region

#Region "Capture"

    Private Sub StartCapture(toSelector As Object)
        toSelector.SourceLanguage = [Enum].Parse(GetType(TranslatorLanguages), Me.cmbSource.SelectedItem)
        toSelector.TargetLanguage = [Enum].Parse(GetType(TranslatorLanguages), Me.cmbTarget.SelectedItem)
        toSelector.Start()
    End Sub

    Private Sub _Region_Captured() Handles _Region.Captured
        ShowCapture(Me._Region)
    End Sub

    Private Sub _Window_Captured() Handles _Window.Captured
        ShowCapture(Me._Window)
    End Sub

    Private Sub ShowCapture(toSelector As Object)
        Me.picCapture.Image = toSelector.Image
        Me.txtRecognized.Text = toSelector.RecognizedText
        Me.txtTranslated.Text = toSelector.TranslatedText
    End Sub

#End Region

End Class
