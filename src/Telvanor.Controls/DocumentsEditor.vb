' Shows the documents of one category in a grid and lets the user add, scan, open, edit, sign,
' export, delete and re-status them. Init sets the category, and InitDocuments reloads the grid
' from the business layer; nearly every action ends by calling InitDocuments again. Open, edit,
' sign and delete first take a per-user lock on the document through Documents.TryLock. Opening
' and editing then continue on a background task that marshals dialogs and the final unlock back
' to the first open form with Invoke. Row selection rebuilds the Open and Edit drop-downs from the
' other documents in the same group, and SetEnabledState then applies the archive restrictions on
' top.
Imports System.IO
Imports Telvanor.Reflection.Reflection
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Types
Imports Telvanor.Kernel
Imports Telvanor.Languages
Imports Telvanor.BusinessObjects
Imports Telvanor.Controls.TelvanorControl
Imports Telvanor.ObjectFactory
Imports Telvanor.Signer
Imports Krypton.Toolkit

Public Class DocumentsEditor
    Inherits TelvanorControl

    ''' <summary>
    ''' Raises Search when the user confirms the advanced search settings; the handler turns that
    ''' into a grid reload. It is shown inside _Popup.
    ''' </summary>
    Private WithEvents _DocumentSearcher As New DocumentSearcher
    Private WithEvents _Popup As New Popup

    Private _FirstTime As Boolean = True
    ''' <summary>
    ''' Filled by Init with the category looked up by id; only its first item's name is used, for
    ''' the heading label.
    ''' </summary>
    Private _Category As New Categories
    Private _CategoryId As Integer
    ''' <summary>
    ''' Reused by every reload, so its Items are whatever the last loader call produced.
    ''' BtnDelete_Click also uses it to check that a selected id belongs to the loaded list.
    ''' </summary>
    Private _Documents As New Documents
    ''' <summary>
    ''' Replaced with a new list on each reload instead of being cleared, so the grid gets a fresh
    ''' DataSource every time.
    ''' </summary>
    Private _DocumentsForGrid As New SortableBindingList(Of DocumentForGrid)(New List(Of DocumentForGrid))
    ''' <summary>
    ''' Dynamic entries added to btnEdit's drop-down for the other documents of a group; they carry
    ''' btnEditSub_Click.
    ''' </summary>
    Private _ToolstripsButton As New List(Of ToolStripItem)
    ''' <summary>
    ''' Dynamic entries added to btnOpen's drop-down; they carry BtnOpen_Click.
    ''' </summary>
    Private _ToolstripsButtonMenu As New List(Of ToolStripItem)
    ''' <summary>
    ''' Dynamic entries added to itmEdit's drop-down; they carry btnEditSub_Click.
    ''' </summary>
    Private _ToolstripsMenu As New List(Of ToolStripMenuItem)
    ''' <summary>
    ''' Dynamic entries added to itmOpen's drop-down; they carry BtnOpen_Click.
    ''' </summary>
    Private _ToolstripsMenuMenu As New List(Of ToolStripMenuItem)
    ''' <summary>
    ''' Placeholder text for the search box, translated once when the control is constructed;
    ''' SetSearchText compares the box against it to tell the hint from real input.
    ''' </summary>
    Private _InitialSearchText As String = New Translator().GetCaption(Captions.InitialSearchHint, GlobalInstances.Language)

#Region "Events"

    Public Event Changed()

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Switches the control to category tnId, where 0 means no category and loads with category id
    ''' 0. The grid and heading are reloaded only when the id is 0 or matches a category. For an
    ''' unknown id both keep their previous contents, while the search box, searcher and status menu
    ''' are still reset.
    ''' </summary>
    Public Sub Init(ByVal tnId As Integer)
        _CategoryId = tnId

        ' Runs before loading so the archive restrictions follow the new _CategoryId.
        SetEnabledState()

        If (tnId = 0) Then
            Me.lblCategoryName.Text = New Translator().GetCaption(Captions.NoCategorySelected, GlobalInstances.Language)
            _FirstTime = False
            InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, 0, 0)
        Else
            _Category.GetById(tnId)

            If (_Category.Count > 0) Then
                Me.lblCategoryName.Text = _Category.Items(0).__Name
                _FirstTime = False
                InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, _CategoryId, 0)
            End If
        End If

        ' Forces the searcher to re-initialise the next time the search popup opens, so filters
        ' from the previous category do not carry over.
        Me._DocumentSearcher.Initialized = False
        Me.IsDirty = False
        _FirstTime = True

        ' Clearing the box and then calling SetSearchText(False) puts the gray hint back.
        txtSearchString.Text = Captions.Empty

        SetSearchText(False)

        ' Disposing a ToolStripItem removes it from its owner's collection, which is what makes
        ' the count fall and lets this loop end; the handler is detached first so the disposed
        ' item keeps no reference to this control.
        While Me.itmStatuses.DropDownItems.Count > 0
            RemoveHandler Me.itmStatuses.DropDownItems(0).Click, AddressOf SetStatus
            Me.itmStatuses.DropDownItems(0).Dispose()
        End While

        Me.itmStatuses.DropDownItems.Clear()

        ' Only statuses available to the current user and tied to this category become menu
        ' entries; each entry's Tag holds the status id that SetStatus reads back.
        Dim ldStatuses As New Statuses()
        ldStatuses.GetAllForUser(GlobalInstances.User)

        For Each loItem In ldStatuses.Items
            If (loItem.__Fk_Category = _CategoryId) Then
                Dim ltsmi = New ToolStripMenuItem(loItem.__Name, My.Resources.Resources.arrow_right)
                ltsmi.Tag = loItem.__Pk_id
                AddHandler ltsmi.Click, AddressOf SetStatus
                Me.itmStatuses.DropDownItems.Add(ltsmi)
            End If
        Next

        ' The status menu and its separator are hidden together when the category has no usable
        ' status.
        Me.itmStatuses.Visible = Me.itmStatuses.DropDownItems.Count > 0
        Me.ToolStripSeparator8.Visible = Me.itmStatuses.Visible
    End Sub

    Public Function IsValid() As Boolean
        Return True
    End Function
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Enables or disables the add, scan, open, edit and delete commands on both the toolbar and
    ''' the menu, based only on whether _CategoryId is the archive category.
    ''' </summary>
    Private Sub SetEnabledState()
        Dim ldCategories As New Categories()
        ' Archive documents cannot be added, scanned, opened, edited or deleted from here. Without a
        ' category of the translated Archive name, no category is the archive.
        ldCategories.GetByName(New Translator().GetCaption(CategoriesCaptions.Archive, GlobalInstances.Language))

        ' Only the first category returned for the archive name is compared; if the name matches
        ' none, the Else branch enables everything.
        If (ldCategories.Items.Count > 0 AndAlso Me._CategoryId = ldCategories.Items(0).__Pk_id) Then
            Me.btnAddNewDocument.Enabled = False
            Me.btnEdit.Enabled = False
            Me.btnEditSingle.Enabled = False
            Me.btnOpen.Enabled = False
            Me.btnOpenSingle.Enabled = False
            Me.btnScanNewDocument.Enabled = False
            Me.btnDelete.Enabled = False
            Me.itmAddNewDocument.Enabled = False
            Me.itmEdit.Enabled = False
            Me.itmEditSingle.Enabled = False
            Me.itmOpen.Enabled = False
            Me.itmOpenSingle.Enabled = False
            Me.itmScanNewDocument.Enabled = False
            Me.itmDelete.Enabled = False
        Else
            Me.btnAddNewDocument.Enabled = True
            Me.btnEdit.Enabled = True
            Me.btnEditSingle.Enabled = True
            Me.btnOpen.Enabled = True
            Me.btnOpenSingle.Enabled = True
            Me.btnScanNewDocument.Enabled = True
            Me.btnDelete.Enabled = True
            Me.itmAddNewDocument.Enabled = True
            Me.itmEdit.Enabled = True
            Me.itmEditSingle.Enabled = True
            Me.itmOpen.Enabled = True
            Me.itmOpenSingle.Enabled = True
            Me.itmScanNewDocument.Enabled = True
            Me.itmDelete.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disposes and forgets the dynamic group entries made by _grd_SelectionChanged, detaching the
    ''' same handler each list was given there, so a new selection starts from empty drop-downs.
    ''' </summary>
    Private Sub ReInitToolStripItems()
        For Each loItem In Me._ToolstripsButtonMenu
            RemoveHandler loItem.Click, AddressOf BtnOpen_Click
            loItem.Dispose()
        Next

        Me._ToolstripsButtonMenu.Clear()

        For Each loItem In Me._ToolstripsButton
            RemoveHandler loItem.Click, AddressOf btnEditSub_Click
            loItem.Dispose()
        Next

        Me._ToolstripsButton.Clear()

        For Each loItem In Me._ToolstripsMenuMenu
            RemoveHandler loItem.Click, AddressOf BtnOpen_Click
            loItem.Dispose()
        Next

        Me._ToolstripsMenuMenu.Clear()

        For Each loItem In Me._ToolstripsMenu
            RemoveHandler loItem.Click, AddressOf btnEditSub_Click
            loItem.Dispose()
        Next

        Me._ToolstripsMenu.Clear()
    End Sub

    ''' <summary>
    ''' Disposes the search popup and the searcher control it hosts; neither can be shown again
    ''' afterwards.
    ''' </summary>
    Private Sub releaseResources()
        Me._DocumentSearcher.Dispose()
        Me._Popup.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads _Documents with the given filters and rebuilds the grid rows. The arguments are
    ''' passed to the loader unchanged. The DM app type loads by category, and the TaskSolver app
    ''' type loads by category for the current user. With any other app type neither loader runs, so
    ''' the grid is rebuilt from whatever _Documents already holds.
    ''' </summary>
    Private Sub InitDocuments(Optional ByVal pcSearchtext As String = "", Optional ByVal pnStatus As Integer = -1, Optional ByVal toCreatedFrom As Date = #1/1/1800#, Optional ByVal toCreatedTo As Date = #1/1/1800#, Optional ByVal toEditedFrom As Date = #1/1/1800#, Optional ByVal toEditedTo As Date = #1/1/1800#, Optional ByVal pcAdditionalString As String = "", Optional ByVal pnCategoryId As Integer = 0, Optional ByVal pnGroup As Integer = 0)
        If (App.GetAppType = AppType.DM) Then
            Me._Documents.GetByCategoryIdForGrid(pnCategoryId, pcSearchtext, pnStatus, toCreatedFrom, toCreatedTo, toEditedFrom, toEditedTo, pcAdditionalString, pnGroup)
        End If
        If (App.GetAppType = AppType.TaskSolver) Then
            Me._Documents.GetByCategoryIdForGridForUser(pnCategoryId, GlobalInstances.User, pcSearchtext, pnStatus, toCreatedFrom, toCreatedTo, toEditedFrom, toEditedTo, pcAdditionalString, pnGroup)
        End If
        Me._DocumentsForGrid = New SortableBindingList(Of DocumentForGrid)(New List(Of DocumentForGrid))

        ' All users and all statuses are read once per reload so each row can be resolved against
        ' them in memory.
        Dim ldUsers As New Users()
        ldUsers.GetAll()

        Dim ldStatuses As New Statuses()
        ldStatuses.GetAll()

        For Each loItem In Me._Documents.Items
            Dim lcSource As String = String.Empty
            ' Only the part of the source before the first "|" is looked at; the three known
            ' values become translated labels and every other source shows as empty.
            Select Case loItem.__Source.Split("|"c)(0)
                Case Captions.OCRIDCARD
                    lcSource = New Translator().GetCaption(Captions.OCRIDCARDRU, GlobalInstances.Language)
                Case Captions.MRZONE
                    lcSource = New Translator().GetCaption(Captions.OCRMRZONERU, GlobalInstances.Language)
                Case Captions.OCRNODOCH
                    lcSource = New Translator().GetCaption(Captions.OCRACTIVATE, GlobalInstances.Language)
            End Select

            Dim lnConfidence As Single = loItem.__Confidence
            Dim lcAccess As String = loItem.__Access
            ' Access is a comma-separated list of user ids. For example "3,7", where users 3 and 7
            ' exist, becomes both names, each followed by Captions.CommaWithSpace. The two Trim
            ' calls then strip the surrounding whitespace and the trailing comma. Ids with no
            ' matching user are left out.
            Dim laAccess() As String = lcAccess.Split(","c)
            Dim lcAccesses As String = String.Empty

            If Not String.IsNullOrWhiteSpace(loItem.__Access) Then

                For Each lcVal As String In laAccess
                    For Each loUser As User In ldUsers.Items
                        If (loUser.Pk_id = CInt(lcVal)) Then
                            lcAccesses &= loUser.Name & Captions.CommaWithSpace
                            Exit For
                        End If
                    Next
                Next

                lcAccesses = Trim(lcAccesses)
                lcAccesses = lcAccesses.Trim(","c)

            End If

            ' Defaults to the translated "new" caption when the document's status id matches no
            ' status. The loop does not stop at a match, so the last matching status would win.
            Dim lcStatus As String = New Translator().GetCaption(Captions.STNEW, GlobalInstances.Language)
            For Each loStatus In ldStatuses.Items
                If loStatus.__Pk_id = loItem.__Fk_Status Then
                    lcStatus = loStatus.__Name
                End If
            Next

            Dim loDocFG As New DocumentForGrid(loItem.__Pk_id, loItem.__Name, lcSource, loItem.__Created_Date, loItem.__Edited_Date, lnConfidence, loItem.__Type, loItem.__Fk_Category, loItem.__Group_id, lcAccesses, lcStatus)
            Me._DocumentsForGrid.Add(loDocFG)

        Next

        ' Setting the DataSource rebinds the grid, and SetupDocSearchGrid then rebuilds and
        ' translates the columns for the new binding.
        Me.grdItems.DataSource = Me._DocumentsForGrid

        Me.SetupDocSearchGrid()
    End Sub

    ''' <summary>
    ''' Emulates a placeholder. On focus the hint is cleared and normal text color restored. On
    ''' leaving focus an empty box gets the hint back in gray text. Typed text is never touched.
    ''' </summary>
    Private Sub SetSearchText(ByVal pbGotFocus As Boolean)
        If (pbGotFocus = True) Then
            If (txtSearchString.Text = Me._InitialSearchText) Then
                txtSearchString.Text = Captions.Empty
            End If
            txtSearchString.ForeColor = SystemColors.WindowText
        Else
            If (String.IsNullOrEmpty(txtSearchString.Text)) Then
                txtSearchString.Text = Me._InitialSearchText
                txtSearchString.ForeColor = SystemColors.GrayText
            End If
        End If
    End Sub

    ''' <summary>
    ''' Locks the document on the calling thread, then fetches it and opens it in its associated
    ''' program on a background task. If the file's write time has changed once the program closes,
    ''' its content is saved back. The lock is released on the UI thread at the end.
    ''' </summary>
    Private Sub OpenDocument(ByVal pnId As Integer)
        Dim ldOutputDocuments As New Documents
        If Not ldOutputDocuments.TryLock(pnId, GlobalInstances.UserId) Then
            MsgBox.Show(Captions.DocumentIsOpenempByOtherUser, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
        Else

            ' Fully qualified because Task in this file is the business object created below.
            System.Threading.Tasks.Task.Run(Sub()

                         Progress.ShowGettingData(False)

                         Dim ldDocuments As New Documents()
                         ldDocuments.GetById(pnId)
                         If (ldDocuments.Count > 0) Then

                             ' GetTempFileName creates an empty file; the document's lowercased
                             ' type is appended after Captions.DOTCHAR so the shell can choose a
                             ' program by extension.
                             Dim lcTempFileName = Path.GetTempFileName() & Captions.DOTCHAR & ldDocuments.Items(0).__Type.ToLower()
                             GlobalInstances.Logger.__Write(Captions.FileWritten & lcTempFileName, MessageType.Information)

                             File.WriteAllBytes(lcTempFileName, ldDocuments.Items(0).__Content)
                             ' The empty file GetTempFileName made is not used.
                             File.Delete(Path.ChangeExtension(lcTempFileName, Nothing))

                             ' The write time right after writing is the baseline that is compared
                             ' once the program has closed.
                             Dim fi = New FileInfo(lcTempFileName)
                             Dim dCreateTime As Date = fi.LastWriteTime

                             ' Prepare the process to run
                             Dim lcApp As String = String.Empty
                             Dim lcExt As String = String.Empty

                             Using loProcess = New Process()

                                 ' Extra arguments are chosen from the registered program's name
                                 ' when one is found, and otherwise from the file extension; any
                                 ' other program gets no arguments.
                                 If (RegistryFunctions.GetRegisteredApplication(lcTempFileName, lcApp, lcExt)) Then
                                     If (lcApp.ToUpper.Contains(Captions.WINWORD)) Then
                                         loProcess.StartInfo.Arguments = Captions.DoNotTrackRevisions
                                     End If
                                     If (lcApp.ToUpper.Contains(Captions.WINEXCEL)) Then
                                         loProcess.StartInfo.Arguments = Captions.DoNotTrackRevisionsForExcel
                                     End If
                                 Else
                                     Select Case Path.GetExtension(lcTempFileName).ToUpper

                                         Case Captions.DOTDOC
                                             loProcess.StartInfo.Arguments = Captions.DoNotTrackRevisions
                                         Case Captions.DOTXLS
                                             loProcess.StartInfo.Arguments = Captions.DoNotTrackRevisionsForExcel
                                     End Select
                                 End If

                                 loProcess.StartInfo.FileName = lcTempFileName
                                 ' With UseShellExecute the shell opens the file with its
                                 ' associated program, so FileName can be the document itself.
                                 loProcess.StartInfo.UseShellExecute = True
                                 loProcess.StartInfo.RedirectStandardOutput = False
                                 loProcess.StartInfo.LoadUserProfile = True

                                 ' Run the process (a start that fails, as with no program
                                 ' for the type, is handled like a wait that fails)
                                 ' Wait until it closes
                                 Try
                                     loProcess.Start()
                                     Progress.Hide()
                                     ' A signed document is not waited on, so the write-time check
                                     ' below runs at once and its content is not saved back.
                                     Dim ldSignatures As New DocumentSignatures()
                                     ldSignatures.GetByDocumentId(pnId)
                                     If (ldSignatures.Items.Count > 0) Then
                                         NotificationBox.Show(Captions.DocumentNotUpdatedBecauseOfSig, MessageboxStyle.Warning, Captions.Information, 0)
                                     Else
                                         loProcess.WaitForExit()
                                     End If
                                 Catch ex As Exception

                                     ' Invoke runs the unlock and its message box synchronously on
                                     ' the UI thread of the first open form.
                                     Dim loCurrentForm As Form = Application.OpenForms(0)
                                     loCurrentForm.Invoke(Sub()
                                                              If Not New Documents().TryUnlock(pnId, GlobalInstances.UserId) Then
                                                                  MsgBox.Show(Captions.UserIsUnableToReleaseDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                                                              End If
                                                          End Sub)

                                     NotificationBox.Show(Captions.ApplicationCantBeStarted, MessageboxStyle.Warning, Captions.CheckWhetherApplicationIsAssociated, 10)
                                     GlobalInstances.Logger.__Write(Captions.ErrorOnStartApplication, MessageType.Information)
                                     Progress.Hide()
                                 End Try
                             End Using

                             ' A new FileInfo is needed because FileInfo caches its properties
                             ' from when it was created.
                             Dim finfo = New FileInfo(lcTempFileName)
                             Dim dModified As Date = finfo.LastWriteTime

                             ' Any difference in write time, earlier or later, counts as a change.
                             ' Saving clears the OCR data and sets confidence to 0, since they no
                             ' longer match the content.
                             If (DateTime.Compare(dCreateTime, dModified)) <> 0 Then
                                 GlobalInstances.Logger.__Write(Captions.DocumentChanged, MessageType.Debug)
                                 ldDocuments.Items(0).__Content = File.ReadAllBytes(lcTempFileName)
                                 ldDocuments.Items(0).__Ocr_Data = Captions.Empty
                                 ldDocuments.Items(0).__Confidence = 0.0F
                                 Progress.ShowSavingData(False)
                                 ldDocuments.Save()

                                 ' Create Task
                                 Dim ldTasks As New Tasks()
                                 ' Queues a business-layer Task with id 0 for the saved document;
                                 ' the id suggests a new record.
                                 Dim loTask = New Task(0, ldDocuments.Items(0).__Pk_id)
                                 ldTasks.Items.Add(loTask)
                                 ldTasks.Save()

                             Else
                                 GlobalInstances.Logger.__Write(Captions.DocumentNotChanged, MessageType.Debug)
                             End If

                         End If

                         Progress.Hide()

                         Dim loCForm As Form = Application.OpenForms(0)
                         ' Runs on every path that got this far, including after a failed start,
                         ' so the lock taken before the task is released.
                         loCForm.Invoke(Sub()
                                            If Not New Documents().TryUnlock(pnId, GlobalInstances.UserId) Then
                                                MsgBox.Show(Captions.UserIsUnableToReleaseDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                                            End If
                                        End Sub)

                     End Sub)
        End If

    End Sub

    ''' <summary>
    ''' Editing a document means editing its properties; its content is changed only through
    ''' OpenDocument.
    ''' </summary>
    Private Sub EditDocument(ByVal pnId As Integer)
        EditDocumentProperties(pnId)
    End Sub

    ''' <summary>
    ''' Locks the document, loads it on a background task, shows frmDocumentEditor modally on the UI
    ''' thread and saves only if the dialog returns OK. The document is unlocked at the end whatever
    ''' the result.
    ''' </summary>
    Private Sub EditDocumentProperties(ByVal pnId As Integer)
        If Not New Documents().TryLock(pnId, GlobalInstances.UserId) Then
            MsgBox.Show(Captions.DocumentIsOpenempByOtherUser, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
            Exit Sub
        End If

        System.Threading.Tasks.Task.Run(Sub()
                         Progress.ShowGettingData(False)

                         Dim ldDocuments As New Documents()
                         ldDocuments.GetById(pnId)

                         Dim loDocument As Document
                         With ldDocuments.Items(0)
                             ' The dialog works on a separate Document copy; only name, category,
                             ' access, comment and status are copied back into the loaded record
                             ' before saving.
                             loDocument = New Document(.__Pk_id, .__Name, .__Content, .__Ocr_Data, .__Source, .__Created_Date, .__Edited_Date, .__Fk_Category, .__Access, .__Group_id, .__Confidence, .__Type, .__Comment, .__Fk_Status, .__Ocr_Languages)
                         End With

                         Progress.Hide()

                         Dim ldResult As DialogResult = DialogResult.None
                         ' Invoke blocks this background task until the dialog closes, so ldResult
                         ' is set before it is tested below.
                         Application.OpenForms(0).Invoke(Sub()
                                                             Using loForm As New frmDocumentEditor()
                                                                 loForm.Init(loDocument)
                                                                 ldResult = loForm.ShowDialog()
                                                                 If ldResult = DialogResult.OK Then
                                                                     With loDocument
                                                                         ldDocuments.Items(0).__Name = .Name
                                                                         ldDocuments.Items(0).__Fk_Category = .Fk_Category
                                                                         ldDocuments.Items(0).__Access = .Access
                                                                         ldDocuments.Items(0).__Comment = .Comment
                                                                         ldDocuments.Items(0).__Fk_Status = .Fk_Status
                                                                     End With
                                                                 End If
                                                             End Using
                                                         End Sub)

                         If ldResult = DialogResult.OK Then
                             Progress.ShowSavingData(False)
                             ldDocuments.Save()
                             Progress.Hide()
                             ' The reload drops any search filter and shows the current category,
                             ' which may no longer hold the document if its category was changed.
                             Application.OpenForms(0).Invoke(Sub() InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId, 0))
                         End If

                         Dim loCForm As Form = Application.OpenForms(0)
                         loCForm.Invoke(Sub()
                                            If Not New Documents().TryUnlock(pnId, GlobalInstances.UserId) Then
                                                MsgBox.Show(Captions.UserIsUnableToReleaseDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                                            End If
                                        End Sub)
                     End Sub)
    End Sub

    ''' <summary>
    ''' Passes the searcher's values positionally into InitDocuments' parameters.
    ''' </summary>
    Private Sub _DocumentSearcher_Search(ByVal pcSearchText As String, ByVal pnSource As Integer, ByVal pdCreatedFrom As Date, ByVal pdCreatedTo As Date, ByVal pdEditedFrom As Date, ByVal pdEditedTo As Date, ByVal pcExtension As String, ByVal pnCategoryId As Integer, ByVal pnStatusId As Integer) Handles _DocumentSearcher.Search
        InitDocuments(pcSearchText, pnSource, pdCreatedFrom, pdCreatedTo, pdEditedFrom, pdEditedTo, pcExtension, pnCategoryId, pnStatusId)
    End Sub

    ''' <summary>
    ''' Handler for the dynamic status menu entries built in Init. It gives the first selected
    ''' document the status id in the clicked entry's Tag, saves it and reloads the current category
    ''' without filters.
    ''' </summary>
    Private Sub SetStatus(sender As Object, e As EventArgs)
        If (Me.grdItems.SelectedRows.Count > 0) Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            ' sender is Object, so .Tag is a late-bound call.
            Dim lnIdNewStatus As Integer = CType(sender.Tag, Integer)
            Dim lodocument = New Documents
            lodocument.GetById(lnId)
            If lodocument.Count > 0 Then
                lodocument.Items(0).__Fk_Status = lnIdNewStatus
                lodocument.Save()
                InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId, 0)
            End If
        End If
    End Sub


#End Region

#Region "Handle Tollbar and Menu"
    ''' <summary>
    ''' Builds an open-file filter from the supported extensions, then passes the chosen file to the
    ''' scanning wizard. The wizard is created by name through ObjectFactory and shown modally, and
    ''' the grid is reloaded afterwards whatever the wizard did.
    ''' </summary>
    Private Sub btnAddNewDocument_Click(sender As Object, e As EventArgs) Handles btnAddNewDocument.Click
        Using loDialog As New OpenFileDialog()

            Dim lcSupportedExtensions = String.Empty

            For Each lcExtension In FileTypeChecker.GetListOfExtensions()
                lcSupportedExtensions &= Captions.DirSep & lcExtension & Captions.NewLine
            Next

            loDialog.Filter = New Translator().GetCaption(Captions.SupportedFiles, GlobalInstances.Language) & Captions.FilterSeparator & lcSupportedExtensions
            If (loDialog.ShowDialog() = DialogResult.OK) Then
                ' The created object is used through two views: the wizard interface for its init
                ' call and Form for showing and disposing it.
                Dim loForm = CType(ObjectFactory.ObjectFactory.CreateObject(Captions.ScanningWizardFormDllName, Captions.ScanningWizardFormFullName, Nothing), __scanningwizardform)
                loForm.__InitDocumentAddingWizard(Me._CategoryId, True, loDialog.FileName)
                CType(loForm, Form).ShowDialog()
                CType(loForm, Form).Dispose()
                InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
            End If
        End Using
    End Sub

    Private Sub btnScanNewDocument_Click(sender As Object, e As EventArgs) Handles btnScanNewDocument.Click
        ' The button stays disabled while the modal wizard is open and is enabled again after the
        ' reload.
        Me.btnScanNewDocument.Enabled = False
        Dim loForm = CType(ObjectFactory.ObjectFactory.CreateObject(Captions.ScanningWizardFormDllName, Captions.ScanningWizardFormFullName, Nothing), __scanningwizardform)
        loForm.__Init(Me._CategoryId)
        CType(loForm, Form).ShowDialog()
        CType(loForm, Form).Dispose()
        InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
        Me.btnScanNewDocument.Enabled = True
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The box is left empty rather than showing the hint; SetSearchText restores the hint when
        ' the box next loses focus.
        Me.txtSearchString.Text = String.Empty
        InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
    End Sub

    Private Sub btnClearSearch_Click(sender As Object, e As EventArgs) Handles btnClearSearch.Click
        Me.txtSearchString.Text = Captions.Empty
        ' Resetting Initialized and calling Init with an empty string clears the searcher's
        ' filters, and the reload then shows the whole category.
        Me._DocumentSearcher.Initialized = False
        Me._DocumentSearcher.CategoryId = Me._CategoryId
        Me._DocumentSearcher.Init(Captions.Empty)
        InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
    End Sub

    ''' <summary>
    ''' After confirmation, locks the first selected document and deletes it only if its id is in
    ''' the loaded _Documents. The delete is followed by a reload, and Exit Sub stops the loop
    ''' because the reload replaces the items being enumerated.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MsgBox.Show(Captions.AreYouSureDeleteDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.YesNo, Captions.Information, 0) = DialogResult.Yes Then
            If Me.grdItems.SelectedRows.Count > 0 Then
                Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
                Dim lodocuments As New Documents
                If Not lodocuments.TryLock(lnId, GlobalInstances.UserId) Then
                    MsgBox.Show(Captions.DocumentIsOpenempByOtherUser, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                    Exit Sub
                End If
                For Each loDoc In Me._Documents.Items
                    If loDoc.__Pk_id = lnId Then
                        Me._Documents.DeleteById(lnId)
                        InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' ButtonClick fires only for the main part of the split button; its drop-down entries use
    ''' btnEditSub_Click.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.ButtonClick
        If Me.grdItems.SelectedRows.Count > 0 Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            EditDocument(lnId)
        End If
    End Sub

    ''' <summary>
    ''' Edits the group member whose document id the clicked drop-down entry carries in its Tag.
    ''' </summary>
    Private Sub btnEditSub_Click(sender As Object, e As EventArgs)
        EditDocument(CType(sender.Tag, Integer))
    End Sub

    Private Sub btnOpen_ButtonClick(sender As Object, e As EventArgs) Handles btnOpen.ButtonClick
        If Me.grdItems.SelectedRows.Count > 0 Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            OpenDocument(lnId)
        End If
    End Sub

    ''' <summary>
    ''' Opens the group member whose document id the clicked drop-down entry carries in its Tag;
    ''' attached in _grd_SelectionChanged and detached in ReInitToolStripItems.
    ''' </summary>
    Private Sub BtnOpen_Click(sender As Object, e As EventArgs)
        OpenDocument(CType(sender.Tag, Integer))
    End Sub

    Private Sub btnOpenSingle_Click(sender As Object, e As EventArgs) Handles btnOpenSingle.Click
        If (Me.grdItems.SelectedRows.Count > 0) Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            OpenDocument(lnId)
        End If
    End Sub

    Private Sub btnEditSingle_Click(sender As Object, e As EventArgs) Handles btnEditSingle.Click
        If (Me.grdItems.SelectedRows.Count > 0) Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            EditDocument(lnId)
        End If
    End Sub

    ''' <summary>
    ''' Only a signed document can be exported. Two files are written from the chosen name: the
    ''' content with its lowercased type appended after Captions.DOTCHAR, and the first stored
    ''' signature with Captions.SigDotPKCS7 appended.
    ''' </summary>
    Private Sub btnExportSignatureAndDocument_Click(sender As Object, e As EventArgs) Handles btnExportSignatureAndDocument.Click
        If (Me.grdItems.SelectedRows.Count > 0) Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            Dim loSignatures As New DocumentSignatures
            loSignatures.GetByDocumentId(lnId)
            If (loSignatures.Items.Count = 0) Then
                MsgBox.Show(Captions.DocumentNotSigqnedYet, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
            Else
                Dim loDocuments As New Documents
                loDocuments.GetById(lnId)
                Using loDialog As New SaveFileDialog()
                    loDialog.FileName = loDocuments.Items(0).__Name
                    If (loDialog.ShowDialog = DialogResult.OK) Then
                        Dim lcFileName As String = loDialog.FileName & Captions.DOTCHAR & loDocuments.Items(0).__Type.ToLower()
                        GlobalInstances.Logger.__Write(Captions.FilesAppended & lcFileName, MessageType.Information)
                        File.WriteAllBytes(lcFileName, loDocuments.Items(0).__Content)
                        lcFileName = loDialog.FileName & Captions.SigDotPKCS7
                        File.WriteAllBytes(lcFileName, loSignatures.Items(0).__Signature)
                    End If
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the advanced search popup just below the toolbar, lined up with this button. Without a
    ''' category the popup is 30 pixels taller, 228 instead of 198, to make room for the category
    ''' picker and status label.
    ''' </summary>
    Private Sub btnMoreSearchSettings_Click(sender As Object, e As EventArgs) Handles btnMoreSearchSettings.Click
        Dim ldPosition As Point = Me.PointToScreen(Me.ToolStrip1.Location)
        ldPosition.Y += Me.ToolStrip1.Height

        ldPosition.Y += (Me.btnMoreSearchSettings.Bounds.Height + 5)
        ldPosition.X += Me.btnMoreSearchSettings.Bounds.X

        Dim loSize As Size = New Size(438, 198)

        If (Me._CategoryId <> 0) Then
            Me._DocumentSearcher.CategoryPicker.Visible = False
            Me._DocumentSearcher.StatusLabel.Visible = False
        Else
            loSize = New Size(438, 228)
            Me._DocumentSearcher.CategoryPicker.Visible = True
            Me._DocumentSearcher.StatusLabel.Visible = True
        End If

        Dim loScreen As Screen = Screen.FromControl(Me)
        ' If the popup would pass the right edge of the screen's working area or of the parent
        ' form, it is moved left by its width minus the button's width so its right edge lines up
        ' with the button's. With a 30-pixel button the move is 30 - 438 = -408.
        If (ldPosition.X + loSize.Width > loScreen.WorkingArea.Width) Then
            ldPosition.X += (Me.btnMoreSearchSettings.Bounds.Width - loSize.Width)
        End If

        If (ldPosition.X + loSize.Width > Me.ParentForm.Location.X + Me.ParentForm.Width) Then
            ldPosition.X += (Me.btnMoreSearchSettings.Bounds.Width - loSize.Width)
        End If

        Me._DocumentSearcher.StatusPicker.Visible = False
        ' The hint means no search text: the searcher is re-initialised empty for the current
        ' category. Real text is passed on. An empty box leaves the searcher as it was.
        If (Me.txtSearchString.Text = Me._InitialSearchText) Then
            Me._DocumentSearcher.CategoryId = Me._CategoryId
            Me._DocumentSearcher.Init(Captions.Empty)
        ElseIf (Not String.IsNullOrEmpty(Me.txtSearchString.Text)) Then
            Me._DocumentSearcher.Init(Me.txtSearchString.Text)
        End If

        Me._Popup.Show(Me._DocumentSearcher, ldPosition, loSize)

    End Sub

    ''' <summary>
    ''' Signing needs a stored signature for the current user whose serial number differs from
    ''' Captions.OCRIDCARD. After confirmation and a lock, a document that already has a signature
    ''' is refused. Otherwise its content is signed with that serial and the result stored as a new
    ''' DocumentSignature. The lock is released on both paths.
    ''' </summary>
    Private Sub btnSign_Click(sender As Object, e As EventArgs) Handles btnSign.Click
        Dim ldUserSignatures As New UserSignatures()
        ldUserSignatures.GetByUserId(GlobalInstances.UserId)

        Dim lbNoSignature As Boolean = False
        If (ldUserSignatures.Items.Count = 0) Then
            lbNoSignature = True
        ElseIf (ldUserSignatures.Items(0).__SignatureSerialNumber = Captions.OCRIDCARD) Then
            lbNoSignature = True
        End If

        If lbNoSignature Then
            MsgBox.Show(Captions.NoSignatureForUser, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
            Exit Sub
        End If

        If MsgBox.Show(Captions.AreYouSureSignDocument, MessageboxStyle.Question, MessageboxButtonsStyle.YesNo, Captions.Information, 0) = DialogResult.Yes AndAlso Me.grdItems.SelectedRows.Count > 0 Then
            Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
            ' The lock is taken only after confirmation; this early exit holds no lock, so nothing
            ' is released.
            If Not New Documents().TryLock(lnId, GlobalInstances.UserId) Then
                MsgBox.Show(Captions.DocumentIsOpenempByOtherUser, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                Exit Sub
            End If

            Dim ldSignatures As New DocumentSignatures()
            ldSignatures.GetByDocumentId(lnId)
            If (ldSignatures.Items.Count > 0) Then
                MsgBox.Show(Captions.DocumentAlreadySigned, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                If Not New Documents().TryUnlock(lnId, GlobalInstances.UserId) Then
                    MsgBox.Show(Captions.UserIsUnableToReleaseDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                End If
            Else
                Dim loSigner As New Signer.Signer()
                Dim ldDocuments As New Documents()
                ldDocuments.GetById(lnId)
                Dim laSignature As Byte() = Nothing
                If (ldDocuments.Items.Count > 0) Then
                    laSignature = loSigner.SignFile(ldDocuments.Items(0).__Content, ldUserSignatures.Items(0).__SignatureSerialNumber)
                End If
                ' A Nothing result covers both a failed signing and a document that could not be
                ' loaded.
                If laSignature Is Nothing Then
                    MsgBox.Show(Captions.DocumentCouldNotBeSigned, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                Else
                    ldSignatures.Items.Add(New DocumentSignature(0, lnId, laSignature))
                    ldSignatures.Save()
                End If
                InitDocuments(Captions.Empty, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
                If Not New Documents().TryUnlock(lnId, GlobalInstances.UserId) Then
                    MsgBox.Show(Captions.UserIsUnableToReleaseDocument, MessageboxStyle.Warning, MessageboxButtonsStyle.OkOnly, Captions.Information, 0)
                End If
            End If
        End If
    End Sub

    Private Sub DocumentsEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where the app type and translations would be evaluated at
        ' design time.
        If Not Me.DesignMode Then
            If (App.GetAppType = AppType.DM) Then
                Me.btnScanNewDocument.Visible = False
                Me.itmScanNewDocument.Visible = False
            End If
            SetSearchText(False)
        End If

    End Sub

    Private Sub DocumentsEditor_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The popup is placed in screen coordinates when it is shown, so it is hidden instead of
        ' being left at a stale position after a resize.
        Me._Popup.Hide()
    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Colors alternate rows from the global Krypton palette, recreates the grid columns from
    ''' DocumentForGrid and translates each header. The header text is used as the caption key, so
    ''' the columns must be recreated before the translation loop.
    ''' </summary>
    Private Sub SetupDocSearchGrid()
        Dim loForeColor As Color = GlobalInstances.KryptonManager.GlobalPalette.GetContentShortTextColor1(PaletteContentStyle.ListItemCustom1, PaletteState.Normal)
        Dim loBackColor As Color = GlobalInstances.KryptonManager.GlobalPalette.GetBackColor1(PaletteBackStyle.ListItemCustom1, PaletteState.Normal)

        Me.grdItems.AlternatingRowsDefaultCellStyle.BackColor = loBackColor
        Me.grdItems.AlternatingRowsDefaultCellStyle.ForeColor = loForeColor

        GridHelper.CreateColumns(Me.grdItems, DocumentForGrid.GetColumns())

        'Beschriftungen ändern
        For Each loColumn As DataGridViewColumn In Me.grdItems.Columns
            loColumn.HeaderText = New Translator().GetCaption(loColumn.HeaderText, GlobalInstances.Language)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilt whenever the grid's binding context changes as well as after reloads and on resize.
    ''' </summary>
    Private Sub Grid_Changed(sender As Object, e As EventArgs) Handles grdItems.BindingContextChanged
        SetupDocSearchGrid()
    End Sub

    ''' <summary>
    ''' Header clicks have row index -1 and are ignored; the document opened is the first selected
    ''' row, not necessarily the one clicked.
    ''' </summary>
    Private Sub _grd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellDoubleClick
        If (e.RowIndex > -1) Then
            If (Me.grdItems.SelectedRows.Count > 0) Then
                Dim lnId As Integer = CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer)
                OpenDocument(lnId)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the ColumnHeaderMouseClick event of the _grdItems control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DataGridViewCellMouseEventArgs"/> instance containing the event data.</param>
    Private Sub _grdItems_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdItems.ColumnHeaderMouseClick
        Dim order As System.ComponentModel.ListSortDirection
        ' The direction follows the column's current glyph: Ascending sorts Ascending again, and
        ' None or Descending sorts Descending. Grid-level sorting relies on the bound
        ' SortableBindingList.
        If grdItems.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
            order = System.ComponentModel.ListSortDirection.Ascending
        Else
            order = System.ComponentModel.ListSortDirection.Descending
        End If

        grdItems.Sort(grdItems.Columns(e.ColumnIndex), order)
    End Sub

    Private Sub _grd_Resize(sender As Object, e As EventArgs) Handles grdItems.Resize
        SetupDocSearchGrid()
    End Sub

    ''' <summary>
    ''' Enables the row commands only with a selection and rebuilds the group drop-downs for the
    ''' first selected row.
    ''' </summary>
    Private Sub _grd_SelectionChanged(sender As Object, e As EventArgs) Handles grdItems.SelectionChanged
        Dim lbEnable = Me.grdItems.SelectedRows.Count <> 0

        Me.btnOpen.Enabled = lbEnable
        Me.btnDelete.Enabled = lbEnable
        Me.btnEdit.Enabled = lbEnable

        If (Me.grdItems.SelectedRows.Count > 0) Then

            ReInitToolStripItems()

            ' When the row's group holds more than one document, each other member gets an entry
            ' in four drop-downs: toolbar Open and Edit and menu Open and Edit. The split versions
            ' are then shown instead of the single buttons. A group of one shows only the single
            ' buttons.
            Dim lcGroup As String = CType(Me.grdItems.SelectedRows(0).Cells(Captions.GroupId).Value, String)

            Dim loGroupDocs As New Documents()
            loGroupDocs.GetByGroupId(lcGroup)

            If (loGroupDocs.Count > 1) Then

                For Each loItem In loGroupDocs.Items
                    ' The selected document itself is left out, since the main part of the split
                    ' button already acts on it.
                    If loItem.__Pk_id <> CType(Me.grdItems.SelectedRows(0).Cells(Captions.DocumentId).Value, Integer) Then
                        Dim tsmiNewToolstripItem As ToolStripItem = Me.btnOpen.DropDownItems.Add(loItem.__Name, Me.ImageList1.Images(0))
                        tsmiNewToolstripItem.Tag = loItem.__Pk_id
                        AddHandler tsmiNewToolstripItem.Click, AddressOf BtnOpen_Click
                        Me._ToolstripsButtonMenu.Add(tsmiNewToolstripItem)

                        Dim tsmiNewToolstripItemMenu As ToolStripItem = Me.itmOpen.DropDownItems.Add(loItem.__Name, Me.ImageList1.Images(0))
                        tsmiNewToolstripItemMenu.Tag = loItem.__Pk_id
                        AddHandler tsmiNewToolstripItemMenu.Click, AddressOf BtnOpen_Click
                        Me._ToolstripsMenuMenu.Add(CType(tsmiNewToolstripItemMenu, ToolStripMenuItem))

                        Dim tsmiNewToolstripItem2 As ToolStripItem = Me.btnEdit.DropDownItems.Add(loItem.__Name, Me.ImageList1.Images(0))
                        tsmiNewToolstripItem2.Tag = loItem.__Pk_id
                        AddHandler tsmiNewToolstripItem2.Click, AddressOf btnEditSub_Click
                        Me._ToolstripsButton.Add(tsmiNewToolstripItem2)

                        Dim tsmiNewToolstripItemMenu2 As ToolStripItem = Me.itmEdit.DropDownItems.Add(loItem.__Name, Me.ImageList1.Images(0))
                        tsmiNewToolstripItemMenu2.Tag = loItem.__Pk_id
                        AddHandler tsmiNewToolstripItemMenu2.Click, AddressOf btnEditSub_Click
                        Me._ToolstripsMenu.Add(CType(tsmiNewToolstripItemMenu2, ToolStripMenuItem))

                    End If

                Next

                Me.btnOpenSingle.Visible = False
                Me.btnEditSingle.Visible = False

                Me.btnOpen.Visible = True
                Me.btnEdit.Visible = True

                Me.itmOpenSingle.Visible = False
                Me.itmEditSingle.Visible = False

                Me.itmOpen.Visible = True
                Me.itmEdit.Visible = True

            Else
                Me.btnOpenSingle.Visible = True
                Me.btnEditSingle.Visible = True

                Me.btnOpen.Visible = False
                Me.btnEdit.Visible = False

                Me.itmOpenSingle.Visible = True
                Me.itmEditSingle.Visible = True

                Me.itmOpen.Visible = False
                Me.itmEdit.Visible = False


            End If

        End If

        ' This is called last so that the archive restrictions override the selection-based
        ' enabling above. In a non-archive category it sets every Open, Edit and Delete item to
        ' enabled again, so without a selection the three buttons are disabled once more.
        SetEnabledState()
        ' Reapplies the selection rule after SetEnabledState.
        If Not lbEnable Then Me.btnOpen.Enabled = False : Me.btnEdit.Enabled = False : Me.btnDelete.Enabled = False

    End Sub

#End Region

#Region "Search"
    ''' <summary>
    ''' Each menu item forwards to its toolbar twin with PerformClick so both share one code path.
    ''' </summary>
    Private Sub itmAddNewDocument_Click(sender As Object, e As EventArgs) Handles itmAddNewDocument.Click
        Me.btnAddNewDocument.PerformClick()
    End Sub

    Private Sub itmDelete_Click(sender As Object, e As EventArgs) Handles itmDelete.Click
        Me.btnDelete.PerformClick()
    End Sub

    Private Sub itmEditSingle_Click(sender As Object, e As EventArgs) Handles itmEditSingle.Click
        Me.btnEditSingle.PerformClick()
    End Sub

    Private Sub itmOpenSingle_Click(sender As Object, e As EventArgs) Handles itmOpenSingle.Click
        Me.btnOpenSingle.PerformClick()
    End Sub

    Private Sub itmRefresh_Click(sender As Object, e As EventArgs) Handles itmRefresh.Click
        Me.btnRefresh.PerformClick()
    End Sub

    Private Sub itmScanNewDocument_Click(sender As Object, e As EventArgs) Handles itmScanNewDocument.Click
        Me.btnScanNewDocument.PerformClick()
    End Sub

    Private Sub txtSearchString_GotFocus(sender As Object, e As EventArgs) Handles txtSearchString.GotFocus
        SetSearchText(True)
    End Sub

    Private Sub txtSearchString_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchString.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            e.SuppressKeyPress = True
            ' Enter runs a plain text search in the current category with no other filters;
            ' SuppressKeyPress keeps the key from reaching the text box.
            InitDocuments(Me.txtSearchString.Text, -1, #1/1/1800#, #1/1/1800#, #1/1/1800#, #1/1/1800#, Captions.Empty, Me._CategoryId)
        End If
    End Sub

    Private Sub txtSearchString_LostFocus(sender As Object, e As EventArgs) Handles txtSearchString.LostFocus
        SetSearchText(False)
    End Sub

#End Region

End Class
