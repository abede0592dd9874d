Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports Xunit
Imports Telvanor.Kernel
Imports Telvanor.Controls
Imports Telvanor.BusinessObjects
Imports Telvanor.ObjectFactory
Imports Telvanor.Forms

''' <summary>
''' The documents screen of the Client role as MainForm shows it, driven through its buttons on
''' the UI thread; its dialogs and message boxes are answered by steps run from a UI timer.
''' </summary>
<Collection("Database")>
Public Class DocumentsTests

    Private loEditor As DocumentsEditor
    Private ReadOnly laTexts As New List(Of String)
    Private ReadOnly laTimers As New List(Of Timer)

    Public Sub New()
        TestDb.Reset()
        GlobalInstances.User = "admin"
        GlobalInstances.UserId = 1
        GlobalInstances.Logger = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_LOGS, CLASSES_LOGS.CLASS_LOGGER)
    End Sub

    ''' <summary>
    ''' Runs the body on the UI thread with the documents screen shown in category 1. Its window is
    ''' the first open form, which the screen and Progress use as the program's main window: forms
    ''' left by earlier tests (also the hidden progress form) are closed before and after.
    ''' </summary>
    Private Sub OnUi(toBody As Action)
        FormsPump.OnUiThread(Sub()
                                 FormsPump.Answering = True
                                 Global.Telvanor.Kernel.App.AppTypeName = "Client"
                                 CloseForms()
                                 Using loHost As New Form With {.Size = New Size(900, 600)}
                                     loEditor = New DocumentsEditor With {.Dock = DockStyle.Fill}
                                     loHost.Controls.Add(loEditor)
                                     loHost.Show()
                                     loEditor.Init(1)
                                     Try
                                         toBody()
                                     Finally
                                         laTimers.ForEach(Sub(t) t.Dispose())
                                         Global.Telvanor.Kernel.App.AppTypeName = Nothing
                                     End Try
                                 End Using
                                 CloseForms()
                             End Sub)
    End Sub

    Private Shared Sub CloseForms()
        For Each loForm In Application.OpenForms.Cast(Of Form).Where(Function(f) Not f.InvokeRequired).ToList()
            loForm.Dispose()
        Next
        GetType(Progress).GetField("progressForm", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    Private Shared Function AddDocument(tcName As String, tnCategory As Integer, Optional tcGroup As String = "", Optional tcType As String = "TXT", Optional tcAccess As String = "", Optional tcSource As String = "") As Integer
        Dim loDocuments As New Documents
        loDocuments.Items.Add(New Document(0, tcName, Text.Encoding.UTF8.GetBytes(tcName), "", tcSource, Now, Now, tnCategory, tcAccess, tcGroup, 0, tcType, "", 1, "eng"))
        loDocuments.Save()
        Return loDocuments.Items(0).__Pk_id
    End Function

    Private Shared Function AllDocuments(Optional tnCategory As Integer = 0) As List(Of Global.Telvanor.Reflection.Reflection.Telvanor.BusinessObjects.__document)
        Dim loDocuments As New Documents
        loDocuments.GetByCategoryIdForGrid(tnCategory, "", -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, "", 0)
        Return loDocuments.Items
    End Function

    ''' <summary>The member (designer control, field) of toOwner, by default of the screen.</summary>
    Private Function Find(tcName As String, Optional toOwner As Object = Nothing) As Object
        toOwner = If(toOwner, loEditor)
        Dim lnFlags = System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance
        Dim loProperty = toOwner.GetType().GetProperty(tcName, lnFlags)
        Return If(loProperty IsNot Nothing, loProperty.GetValue(toOwner), toOwner.GetType().GetField(tcName, lnFlags).GetValue(toOwner))
    End Function

    Private Function Rows() As IEnumerable(Of DataGridViewRow)
        Return CType(Find("grdItems"), DataGridView).Rows.Cast(Of DataGridViewRow)
    End Function

    Private Function Names() As String()
        Return Rows().Select(Function(r) CStr(r.Cells("colName").Value)).ToArray()
    End Function

    Private Sub SelectRow(tcName As String)
        Rows().First(Function(r) CStr(r.Cells("colName").Value) = tcName).Selected = True
    End Sub

    ''' <summary>
    ''' Runs the steps one after another from a UI timer, so they act inside modal dialogs; a step
    ''' is done when it returns True.
    ''' </summary>
    Private Sub RunSteps(ParamArray taSteps() As Func(Of Boolean))
        Dim lnStep As Integer = 0
        Dim loTimer As New Timer With {.Interval = 150}
        AddHandler loTimer.Tick, Sub()
                                     If lnStep < taSteps.Length AndAlso taSteps(lnStep)() Then lnStep += 1
                                     If lnStep >= taSteps.Length Then loTimer.Stop()
                                 End Sub
        laTimers.Add(loTimer)
        loTimer.Start()
    End Sub

    Private Shared Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Keeps the message of the shown message box and clicks its button tcButton.</summary>
    Private Function Answer(tcButton As String) As Func(Of Boolean)
        Return Function()
                   Dim loBox = Shown(Of frmMessagebox)()
                   If loBox Is Nothing Then Return False
                   laTexts.Add(Find("lblMessage", loBox).Text)
                   CType({Find("btnFirst", loBox), Find("btnSecond", loBox)}.First(Function(b) b.Visible AndAlso b.Text = tcButton), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Acts in the shown dialog of type T once it is there.</summary>
    Private Shared Function InDialog(Of T As Form)(toAct As Action(Of T)) As Func(Of Boolean)
        Return Function()
                   Dim loForm = Shown(Of T)()
                   If loForm IsNot Nothing Then toAct(loForm)
                   Return loForm IsNot Nothing
               End Function
    End Function

    ''' <summary>Types tcFile into mono's file dialog titled tcTitle and confirms it after this tick.</summary>
    Private Shared Function InFileDialog(tcTitle As String, tcButton As String, tcFile As String, Optional toFilter As List(Of String) = Nothing) As Func(Of Boolean)
        Return Function()
                   Dim loDialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = tcTitle)
                   If loDialog Is Nothing Then Return False
                   ' Mono's dialog starts in the desktop folder and refuses any name while that folder is missing.
                   Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                   Dim laCombos = loDialog.Controls.OfType(Of ComboBox).ToList()
                   toFilter?.Add(laCombos(0).Text)
                   laCombos(1).Text = tcFile
                   Dim loButton = loDialog.Controls.OfType(Of Button).First(Function(b) b.Text = tcButton)
                   loDialog.BeginInvoke(Sub() loButton.PerformClick())
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub BrowseListsNamesStatusSourceAndGroupsAndArchiveDisablesEditing()
        AddDocument("Letter", 1, "g1", tcAccess:="1", tcSource:=Captions.OCRIDCARD & "|/in/letter.txt")
        AddDocument("Letter page 2", 1, "g1")
        AddDocument("Alone", 1, "g2")
        AddDocument("Old", 6)
        OnUi(Sub()
                 loEditor.Init(1)
                 Assert.Equal({"Letter", "Letter page 2", "Alone"}, Names())
                 Dim loRow = Rows().First()
                 Assert.Equal({"admin", "New", "File"}, {loRow.Cells("colAccess").Value, loRow.Cells("colStatus").Value, loRow.Cells("colSource").Value})

                 SelectRow("Letter")
                 Assert.True(Find("btnOpen").Visible AndAlso Not Find("btnOpenSingle").Visible)
                 Assert.Equal({"Letter page 2"}, CType(Find("btnEdit"), ToolStripSplitButton).DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                 SelectRow("Alone")
                 Assert.True(Find("btnOpenSingle").Visible AndAlso Not Find("btnOpen").Visible)
                 Assert.True(Find("btnAddNewDocument").Enabled)

                 loEditor.Init(6)
                 Assert.Equal({"Old"}, Names())
                 Assert.False(Find("btnAddNewDocument").Enabled OrElse Find("btnDelete").Enabled OrElse Find("btnOpenSingle").Enabled)

                 ' In German the category looked up by its caption ("Archiv") is found as well.
                 GlobalInstances.Language = Global.Telvanor.Languages.Languages.German
                 Try
                     loEditor.Init(1)
                     Assert.True(Find("btnAddNewDocument").Enabled)
                     loEditor.Init(6)
                     Assert.Equal({"Old"}, Names())
                     Assert.False(Find("btnAddNewDocument").Enabled)
                 Finally
                     GlobalInstances.Language = Global.Telvanor.Languages.Languages.English
                 End Try
             End Sub)
    End Sub

    ''' <summary>
    ''' Clearing the search resets the searcher to the shown category, not to every category.
    ''' </summary>
    <Fact>
    Public Sub SearchBoxAndSearcherPopupFilterTheGridWithinTheCategory()
        AddDocument("Invoice March", 1, tcType:="PDF")
        AddDocument("Contract", 1)
        AddDocument("Invoice of another category", 2, tcType:="PDF")
        OnUi(Sub()
                 Find("txtSearchString").Text = "march"
                 loEditor.GetType().GetMethod("txtSearchString_KeyDown", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(loEditor, {Nothing, New KeyEventArgs(Keys.Enter)})
                 Assert.Equal({"Invoice March"}, Names())
                 Find("btnRefresh").PerformClick()
                 Assert.Equal(2, Names().Length)

                 Find("btnClearSearch").PerformClick()
                 ' The emptied box keeps its width, to be clicked for the next search.
                 Assert.Equal(100, CType(Find("txtSearchString"), ToolStripTextBox).TextBox.Width)
                 Find("btnMoreSearchSettings").PerformClick()
                 Dim loSearcher As DocumentSearcher = Find("_DocumentSearcher")
                 Assert.True(loSearcher.Visible AndAlso Not loSearcher.CategoryPicker.Visible)
                 Dim loFields As TableLayoutPanel = Find("TableLayoutPanel4", loSearcher)
                 Assert.Equal({"Created (range)", "Category"}, {"TableLayoutPanel5", "cmbCategory"}.Select(Function(n) loFields.GetControlFromPosition(0, loFields.GetRow(Find(n, loSearcher))).Text))
                 Dim loExtension As TelvanorComboboxExtensions = Find("cmbExtension", loSearcher)
                 loExtension.SelectedNode = loExtension.Nodes.Cast(Of TreeNode).First(Function(n) n.Name = "PDF")
                 Find("btnFind", loSearcher).PerformClick()
                 Assert.False(loSearcher.Visible)
                 Assert.Equal({"Invoice March"}, Names())
                 Find("btnClearSearch").PerformClick()
                 Assert.Equal(2, Names().Length)
             End Sub)
    End Sub

    ''' <summary>
    ''' The wizard stays open while it saves, so the document carries what was entered and the
    ''' grid shows it once the dialog is closed.
    ''' </summary>
    <Fact>
    Public Sub AddFromFileSavesTheEnteredNameCategoryAndLanguagesAndQueuesATask()
        Dim lcFile = Path.Combine(Path.GetTempPath(), "scan-me.txt")
        File.WriteAllText(lcFile, "hello")
        Dim laFilter As New List(Of String)
        OnUi(Sub()
                 RunSteps(InFileDialog("Open", "Open", lcFile, laFilter),
                          InDialog(Of frmScanningWizard)(Sub(f)
                                                             Assert.Equal("scan-me", Find("txtName", f).Text)
                                                             Find("txtName", f).Text = "Letter from file"
                                                             CType(Find("cmbLanguages", f).Nodes, IEnumerable).Cast(Of TreeNode).First(Function(n) n.Name = "eng").Checked = True
                                                             ' The picker's drop-down closes on a press outside it, as over Save.
                                                             Dim loPicker = Find("cmbLanguages", f)
                                                             Find("KryptonDropButton1", loPicker).PerformClick()
                                                             Dim loPopup As Form = FormsPump.Find(loPicker, "_Container")
                                                             Assert.True(loPopup.Visible)
                                                             CType(loPopup, IMessageFilter).PreFilterMessage(Message.Create(Find("btnSave", f).Handle, &H201, IntPtr.Zero, IntPtr.Zero))
                                                             Assert.False(loPopup.Visible)
                                                             File.Delete(lcFile)
                                                             Find("btnSave", f).PerformClick()
                                                         End Sub),
                          Answer("OK"),
                          InDialog(Of frmScanningWizard)(Sub(f)
                                                             File.WriteAllText(lcFile, "hello")
                                                             Find("btnSave", f).PerformClick()
                                                         End Sub))
                 Find("btnAddNewDocument").PerformClick()
                 Assert.Equal({"Letter from file"}, Names())
             End Sub)
        Assert.Equal({"Supported files"}, laFilter)
        Assert.Contains("scan-me.txt", laTexts.Single())
        Dim loDocument = AllDocuments().Single()
        Assert.Equal({"Letter from file", "1", "eng", "TXT", "hello"}, {loDocument.__Name, CStr(loDocument.__Fk_Category), loDocument.__Ocr_Languages, loDocument.__Type, File.ReadAllText(lcFile)})
        Dim loTasks As New Tasks
        loTasks.GetAll()
        Assert.Equal(loDocument.__Pk_id, loTasks.Items.Single().__Fk_Document)
    End Sub

    <Fact>
    Public Sub ScannedPagesAreRotatedDeletedAndSavedAsJpgDocumentsOfOneGroup()
        GlobalInstances.Configurator.SetTwainSourceName("")
        OnUi(Sub()
                 Dim loWizard As frmScanningWizard = Nothing
                 Dim Pages = Function(tnPages As Integer) Function() CType(Find("_Pages", loWizard), List(Of Bitmap)).Count = tnPages
                 Dim Scan = Function() As Boolean
                                Find("btnScan", loWizard).PerformClick()
                                Return True
                            End Function
                 RunSteps(InDialog(Of frmScanningWizard)(Sub(f) loWizard = f),
                          Scan, Pages(1), Scan, Pages(2), Scan, Pages(3),
                          Function()
                              Assert.Equal("Generated page scanner", CType(Find("cmbSources", loWizard), ComboBox).Text)
                              Find("btnDelete", loWizard).PerformClick()
                              Find("btnPreviousPage", loWizard).PerformClick()
                              Find("btnRotateRight", loWizard).PerformClick()
                              Find("chkSetAsDefault", loWizard).Checked = True
                              Find("btnSave", loWizard).PerformClick()
                              Assert.True(Find("pnlSaving", loWizard).Visible)
                              Find("txtName", loWizard).Text = "Scan"
                              Find("btnSave", loWizard).PerformClick()
                              Return True
                          End Function)
                 Find("btnScanNewDocument").PerformClick()
                 Assert.Equal({"Scan", "Scan"}, Names())
             End Sub)
        Dim laDocuments = AllDocuments(1)
        Assert.Equal({"JPG", "JPG"}, laDocuments.Select(Function(d) d.__Type))
        Assert.Single(laDocuments.Select(Function(d) d.__Group_id).Distinct())
        Dim loDocuments As New Documents
        loDocuments.GetById(laDocuments(0).__Pk_id)
        Using loPage As New Bitmap(New MemoryStream(loDocuments.Items(0).__Content))
            Assert.True(loPage.Width > loPage.Height)
        End Using
        Assert.Equal("Generated page scanner", GlobalInstances.Configurator.GetTwainSourceName())
    End Sub

    ''' <summary>
    ''' Under mono no program opens the temp file: the start fails, which shows its message and
    ''' releases the lock.
    ''' </summary>
    <Fact>
    Public Sub OpenIsRefusedWhileLockedAndReleasesTheLockWhenNoApplicationStarts()
        Dim lnId = AddDocument("Notes", 1)
        Dim loDocuments As New Documents
        loDocuments.TryLock(lnId, 2)
        OnUi(Sub()
                 SelectRow("Notes")
                 RunSteps(Answer("OK"))
                 Find("btnOpenSingle").PerformClick()
                 Assert.Equal({"The document is open by another user."}, laTexts)
                 loDocuments.TryUnlock(lnId, 2)

                 Find("btnOpenSingle").PerformClick()
                 Assert.True(loDocuments.IsLocked(lnId))
                 FormsPump.Until(Function() Not loDocuments.IsLocked(lnId) AndAlso Shown(Of frmNotification)() IsNot Nothing, 20000)
                 Assert.False(loDocuments.IsLocked(lnId))
                 Assert.Equal("The application can't be started.", Find("lblMessage", Shown(Of frmNotification)()).Text)
                 ' The copy is written beside no empty temp file of the same name.
                 Dim loCopy = New DirectoryInfo(Path.GetTempPath()).GetFiles("*.tmp.txt").OrderBy(Function(f) f.LastWriteTimeUtc).Last()
                 Assert.False(File.Exists(Path.ChangeExtension(loCopy.FullName, Nothing)))
                 ' The rest of the open (compare, unlock once more) ends meanwhile.
                 FormsPump.Until(Function() False, 1000)
                 NotificationBox.HideAllImmediately()
             End Sub)
    End Sub

    <Fact>
    Public Sub EditRequiresANameAndSavesThenStatusAndDeleteFollowTheMenu()
        Dim lnId = AddDocument("Draft", 1)
        Dim lnKeep = AddDocument("Keep", 1)
        Dim loStatuses As New Statuses
        loStatuses.Items.Add(New Status With {.Name = "Approved", .Fk_Category = 1})
        loStatuses.Items.Add(New Status With {.Name = "Signed", .Fk_Category = 2})
        loStatuses.Save()
        Dim loDocuments As New Documents
        OnUi(Sub()
                 loEditor.Init(1)
                 SelectRow("Draft")
                 Dim Box = Function(f As Form, tcName As String) Find(tcName, Find("DocumentEditor1", f))
                 RunSteps(InDialog(Of frmDocumentEditor)(Sub(f)
                                                             Box(f, "txtName").Text = ""
                                                             f.BeginInvoke(Sub() Find("btnOk", f).PerformClick())
                                                         End Sub),
                          Answer("OK"),
                          InDialog(Of frmDocumentEditor)(Sub(f)
                                                             Box(f, "txtName").Text = "Final"
                                                             Box(f, "txtComment").Text = "checked"
                                                             Find("btnOk", f).PerformClick()
                                                         End Sub))
                 Find("btnEditSingle").PerformClick()
                 FormsPump.Until(Function() Names().Contains("Final") AndAlso Not loDocuments.IsLocked(lnId), 20000)
                 loDocuments.GetById(lnId)
                 Assert.Equal({"Final", "checked"}, {loDocuments.Items(0).__Name, loDocuments.Items(0).__Comment})
                 Assert.False(loDocuments.IsLocked(lnId))

                 SelectRow("Final")
                 Dim loStatusMenu As ToolStripMenuItem = Find("itmStatuses")
                 Assert.Equal({"New", "Approved"}, loStatusMenu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                 loStatusMenu.DropDownItems(1).PerformClick()
                 Assert.Equal("Approved", Rows().First(Function(r) r.Cells("colName").Value = "Final").Cells("colStatus").Value)

                 SelectRow("Final")
                 loDocuments.TryLock(lnId, 2)
                 RunSteps(Answer("Yes"), Answer("OK"))
                 Find("btnDelete").PerformClick()
                 loDocuments.TryUnlock(lnId, 2)
                 RunSteps(Answer("Yes"))
                 Find("btnDelete").PerformClick()
                 Assert.Equal({"Keep"}, Names())

                 ' Another category offers its own statuses, and the one of the old category is dropped.
                 ' No category bears the software category's name: the category list loads all.
                 Dim loSoftware As New Categories
                 loSoftware.GetByName("Software")
                 loSoftware.Items(0).__Name = "Programs"
                 loSoftware.Save()
                 SelectRow("Keep")
                 RunSteps(InDialog(Of frmDocumentEditor)(Sub(f)
                                                             Dim loBox = Find("DocumentEditor1", f)
                                                             CType(Box(f, "cmbCategory"), TelvanorComboboxCategories).SelectNodeByName("2")
                                                             loBox.GetType().GetMethod("CategoryChanged", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(loBox, {Nothing, Nothing})
                                                             laTexts.AddRange(CType(Box(f, "cmbStatus"), TelvanorComboboxStatuses).Nodes.Select(Function(n) n.Text))
                                                             laTexts.Add(CStr(CType(Find("doc", loBox), Document).Fk_Status))
                                                             Find("btnCancel", f).PerformClick()
                                                         End Sub))
                 Find("btnEditSingle").PerformClick()
                 FormsPump.Until(Function() Not loDocuments.IsLocked(lnKeep), 20000)
             End Sub)
        Assert.Equal({"The name is required.", "Do you want to delete the document?", "The document is open by another user.", "Do you want to delete the document?", "Signed", "0"}, laTexts)
    End Sub

    ''' <summary>
    ''' The serial number of a certificate with its key in mono's CurrentUser\My store, made for
    ''' the test (openssl, certmgr) when there is none yet.
    ''' </summary>
    Private Shared Function TestCertificateSerial() As String
        Const SUBJECT As String = "CN=Telvanor test signer"
        Dim lcDirectory = Path.Combine(Path.GetTempPath(), "telvanor-cert")
        Dim lcSerial As String = Nothing
        ' Made at most twice; the store is read once more after the last making.
        For lnTry As Integer = 0 To 2
            Using loStore As New X509Store(StoreName.My, StoreLocation.CurrentUser)
                loStore.Open(OpenFlags.ReadOnly)
                lcSerial = loStore.Certificates.Cast(Of X509Certificate2).Where(Function(c) c.Subject = SUBJECT AndAlso c.HasPrivateKey).Select(Function(c) c.SerialNumber).FirstOrDefault()
            End Using
            If lcSerial IsNot Nothing OrElse lnTry = 2 Then Exit For
            Directory.CreateDirectory(lcDirectory)
            For Each lcCommand In {"openssl req -x509 -newkey rsa:2048 -nodes -keyout k.pem -out c.pem -days 3650 -subj '/" & SUBJECT & "'",
                                   "openssl pkcs12 -export -inkey k.pem -in c.pem -out c.pfx -passout pass:t -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1",
                                   "openssl x509 -outform der -in c.pem -out c.cer", "certmgr -importKey -c -p t My c.pfx", "certmgr -add -c My c.cer"}
                Using loProcess = Process.Start(New ProcessStartInfo("/bin/sh", "-c """ & lcCommand & """") With {.WorkingDirectory = lcDirectory, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                    loProcess.StandardOutput.ReadToEnd()
                    loProcess.WaitForExit()
                End Using
            Next
        Next
        Return lcSerial
    End Function

    <Fact>
    Public Sub SignWithTheUsersCertificateOnceAndExportTheContentWithItsSignature()
        Dim lnId = AddDocument("Contract", 1)
        Dim lcSerial = TestCertificateSerial()
        Dim lcExport = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid.ToString("N"))
        OnUi(Sub()
                 SelectRow("Contract")
                 RunSteps(Answer("OK"))
                 Find("btnSign").PerformClick()

                 ' The user's certificate is chosen as the settings screen does.
                 Using loSignature As New DigitalSignatureEditor
                     loSignature.Init()
                     Find("cmbSigns", loSignature).SelectNodeByName(lcSerial)
                     loSignature.Save()
                 End Using
                 RunSteps(Answer("Yes"))
                 Find("btnSign").PerformClick()
                 SelectRow("Contract")
                 RunSteps(Answer("Yes"), Answer("OK"))
                 Find("btnSign").PerformClick()

                 SelectRow("Contract")
                 RunSteps(InFileDialog("Save As", "Save", lcExport))
                 Find("btnExportSignatureAndDocument").PerformClick()
             End Sub)
        Assert.Equal({"No signature is set for this user.", "Do you want to sign the document?", "Do you want to sign the document?", "The document is already signed."}, laTexts)
        Assert.False(New Documents().IsLocked(lnId))
        Dim loCms As New Global.System.Security.Cryptography.Pkcs.SignedCms(New Global.System.Security.Cryptography.Pkcs.ContentInfo(File.ReadAllBytes(lcExport & ".txt")), True)
        loCms.Decode(File.ReadAllBytes(lcExport & ".p7s"))
        loCms.CheckSignature(True)
        Assert.Equal(lcSerial, loCms.SignerInfos(0).Certificate.SerialNumber)
        Assert.Equal("Contract", File.ReadAllText(lcExport & ".txt"))
    End Sub

End Class
