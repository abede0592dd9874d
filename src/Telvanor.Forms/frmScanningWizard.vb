' Drives a dialog that either scans pages from a TWAIN source or takes one given file, and stores
' the result as documents in a chosen category. The caller runs __Init (scanning) or
' __InitDocumentAddingWizard (adding a file) before the form loads. __Init builds the scanner and
' the source list, and the Load handler picks the panel and preselects the category. Scanned pages
' arrive through PageScanned into _Pages, and _SelectedIndex marks the page shown, with
' CheckNavButtons keeping the buttons in step. In scanning mode the first Save click switches to
' the naming panel. The next click writes the documents, plus one task per document, on a pool
' thread and then closes the form.
Imports System.ComponentModel
Imports System.IO
Imports Telvanor.Languages
Imports Telvanor.BusinessObjects
Imports Telvanor.Types
Imports Telvanor.Kernel
Imports Telvanor.Twain
Imports Telvanor.Controls
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports NTwain

''' <summary>
''' Klasse zur Dokumentenerfassung per Scanner
''' </summary>
Public Class frmScanningWizard
    Implements __scanningwizardform

#Region "Members"

    ''' <summary>
    ''' Created only in __Init, so it stays Nothing when the form is used only for adding a file;
    ''' the Load and Closing handlers rely on that.
    ''' </summary>
    Private WithEvents _TwainScanner As TwainScanner = Nothing
    ''' <summary>
    ''' Set to False by __InitDocumentAddingWizard so the Load handler does not switch back to the
    ''' scanning panel.
    ''' </summary>
    Private _AddSingleDocument As Boolean = True

    Private _CategoryId As Integer = -1
    ''' <summary>
    ''' When not empty, Save stores this file's bytes as one document instead of the scanned pages.
    ''' </summary>
    Private _FileName As String = String.Empty
    ''' <summary>
    ''' Keyed by the TWAIN source Id as text, with the source name as value; the combo box shows the
    ''' name. Both name lookups walk this dictionary in order to match the combo's SelectedIndex.
    ''' </summary>
    Private _SourceList As New Dictionary(Of String, String)
    ''' <summary>
    ''' Index into _Pages of the page in the picture box; -1 means no page, which disables
    ''' navigation, editing and Save.
    ''' </summary>
    Private _SelectedIndex As Integer = -1
    ''' <summary>
    ''' Bitmaps owned by the form; deleting a page disposes its bitmap here.
    ''' </summary>
    Private _Pages As New List(Of Bitmap)
    Private _SelectedSource As String = String.Empty

#End Region

#Region "Properties"

    ''' <value>The category identifier.</value>
    Public Property CategoryId() As Integer
        Get
            Return _CategoryId
        End Get
        Set(ByVal value As Integer)
            _CategoryId = value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Gathers the distinct, non-empty language codes of one category or of all categories.
    ''' Example: languages {"DE","EN"} and {"EN",""} give ["DE","EN"], kept in first-seen order.
    ''' </summary>
    Private Function GetCategoryLanguages(Optional ByVal categoryId As Integer = 0) As List(Of String)
        Dim categories As __categories = CType(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", _
            "Telvanor.BusinessObjects.Categories", Nothing), __categories)
        ' Loads the documents category by its translated caption, so it can be compared with the
        ' requested id below.
        categories.__GetByName(New Translator().GetCaption(CategoriesCaptions.DocumentsCategory, _
            GlobalInstances.Language))
        Dim categoryItems As __categories = CType(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", _
            "Telvanor.BusinessObjects.Categories", Nothing), __categories)
        ' An id of 0, or the id of the documents category itself, counts as all categories. OrElse
        ' keeps Item(0) from being read when the id is 0.
        If (categoryId = 0) OrElse (categoryId = categories.__Items.Item(0).__Pk_id) Then
            categoryItems.__GetAll()
        Else
            categoryItems.__GetById(categoryId)
        End If

        Dim result As New List(Of String)

        For Each category As __category In categoryItems.__Items
            For Each categoryLanguageItem As String In category.__Languages
                If (result.Contains(categoryLanguageItem) = False) AndAlso _
                (String.IsNullOrEmpty(categoryLanguageItem) = False) Then
                    result.Add(categoryLanguageItem)
                End If
            Next
        Next

        Return result
    End Function

    ''' <summary>
    ''' Enables every button first, then disables the ones the position forbids. Example: with 3
    ''' pages and index 2, Previous stays on and Next goes off. With one page and index 0, both go
    ''' off.
    ''' </summary>
    Private Sub CheckNavButtons()

        btnNextPage.Enabled = True
        btnPreviousPage.Enabled = True
        btnDelete.Enabled = True
        btnRotateLeft.Enabled = True
        btnRotateRight.Enabled = True

        If _SelectedIndex = 0 Then btnPreviousPage.Enabled = False
        If _SelectedIndex = _Pages.Count - 1 Then btnNextPage.Enabled = False

        If _SelectedIndex = -1 Then
            btnNextPage.Enabled = False
            btnPreviousPage.Enabled = False
            btnDelete.Enabled = False
            btnRotateLeft.Enabled = False
            btnRotateRight.Enabled = False
        End If

        ' The status text is built from captions plus numbers, e.g. for page 2 of 3 it is the
        ' "Site" caption, "2", the "CategoryOf" caption, "3 Scanned".
        If _SelectedIndex > -1 Then
            lblStatus.Text = New Translator().GetCaption("Site", GlobalInstances.Language) & _
                (_SelectedIndex + 1).ToString & New Translator().GetCaption("CategoryOf", _
                GlobalInstances.Language) & _Pages.Count.ToString & " " & "Scanned"
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
            lblStatus.Text = New Translator().GetCaption("Status", GlobalInstances.Language)
        End If
    End Sub

    ''' <summary>
    ''' Binds the combo box only on the first call, then preselects the source whose name matches
    ''' the one saved in the configuration. If no name matches, the combo keeps its default
    ''' selection.
    ''' </summary>
    Private Sub LoadSources()

        If cmbSources.DataSource Is Nothing Then
            SetSourceListMembers()
            ' The binding list follows the dictionary's order, which the index-walking lookups in
            ' this class depend on.
            cmbSources.DataSource = New BindingSource(_SourceList, Nothing)
            Dim savedTwainSourceName As String = GlobalInstances.Configurator.GetTwainSourceName()

            For Each dataSource As KeyValuePair(Of String, String) In _SourceList
                If dataSource.Value = savedTwainSourceName Then
                    cmbSources.SelectedItem = dataSource
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub SetSourceListMembers()

        cmbSources.DisplayMember = "Value"
        cmbSources.ValueMember = "Key"
    End Sub

    ''' <summary>
    ''' The event can arrive off the UI thread, so the controls are updated through Invoke. The list
    ''' keeps a copy, while the picture box shows the scanned image itself. The newest page becomes
    ''' the selected one.
    ''' </summary>
    Private Sub _TwainScanner_PageScanned(ByVal scanned As Image) Handles _TwainScanner.PageScanned

        _Pages.Add(New Bitmap(scanned))

        _SelectedIndex = _Pages.Count - 1

        picPage.Invoke(Sub() picPage.Image = scanned)

        Me.Invoke(Sub()
                      CheckNavButtons()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Example: deleting index 2 of 3 pages leaves 2 pages, so the index is pulled back to 1.
    ''' Deleting the only page leaves index 0. The display step is then skipped because 0 &gt; -1,
    ''' and the index is reset to -1.
    ''' </summary>
    Private Sub BtnDeleteClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        picPage.Image = Nothing
        _Pages(_SelectedIndex).Dispose()
        _Pages.RemoveAt(_SelectedIndex)

        If _Pages.Count > 0 And _SelectedIndex > _Pages.Count - 1 Then
            _SelectedIndex = _Pages.Count - 1
        End If

        If _SelectedIndex <= _Pages.Count - 1 Then
            picPage.Invoke(Sub() picPage.Image = _Pages(_SelectedIndex))
        End If

        If _Pages.Count = 0 Then
            _SelectedIndex = -1
        End If

        CheckNavButtons()
    End Sub

    Private Sub BtnNextPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnNextPage.Click

        ' The guard keeps the index inside the list even if the click comes while the button state
        ' is stale.
        If _SelectedIndex <> _Pages.Count - 1 Then
            _SelectedIndex += 1

            picPage.Image = _Pages(_SelectedIndex)

            CheckNavButtons()
        End If
    End Sub

    Private Sub BtnPreviousPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreviousPage.Click

        If _SelectedIndex <> 0 Then
            _SelectedIndex -= 1
            picPage.Image = _Pages(_SelectedIndex)

            CheckNavButtons()
        End If
    End Sub

    ''' <summary>
    ''' Works on a copy of the displayed image; Rotate270FlipNone is a quarter turn to the left. The
    ''' copy replaces the old image in both the picture box and _Pages at _SelectedIndex, so the two
    ''' must refer to the same page.
    ''' </summary>
    Private Sub BtnRotateLeftClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRotateLeft.Click

        If picPage.Image IsNot Nothing Then

            Dim bmp As New Bitmap(picPage.Image)
            bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            picPage.Image.Dispose()
            picPage.Image = bmp
            _Pages(_SelectedIndex) = bmp

        End If
    End Sub

    ''' <summary>
    ''' Same as rotating left, but Rotate90FlipNone turns the page a quarter turn to the right.
    ''' </summary>
    Private Sub BtnRotateRightClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRotateRight.Click

        If picPage.Image IsNot Nothing Then

            Dim bmp As New Bitmap(picPage.Image)
            bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            picPage.Image.Dispose()
            picPage.Image = bmp
            _Pages(_SelectedIndex) = bmp

        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click

        ' In scanning mode the first click only switches to the naming panel.
        ' __InitDocumentAddingWizard changes the Tag, so the next click takes the saving branch.
        ' The category node is then selected again.
        If btnSave.Tag = "ScanningWizard" Then
            __InitDocumentAddingWizard(_CategoryId, False, "")
            For Each _Node As TreeNode In cmbCategories.Nodes
                If CInt(_Node.Name) = _CategoryId Then
                    cmbCategories.SelectedNode = _Node
                    Exit For
                End If
            Next

        Else
            ' Disabled so a second click cannot start a second save while this one runs; the error
            ' path turns it back on.
            btnSave.Enabled = False

            ' Saving runs on a pool thread while the dialog stays open (hiding it would end the
            ' modal dialog, and the caller would dispose it before its controls are read). Close is
            ' sent back through Application.OpenForms(0).Invoke because this delegate is not on the
            ' UI thread, which is also why the boxes are read here, before it starts.
            _CategoryId = cmbCategories.GetCategoryId()
            Dim lcName As String = txtName.Text
            ' The chosen languages are stored as one comma-separated string, e.g. "DE,EN".
            Dim lcLanguages As String = Join(cmbLanguages.GetValue.ToArray, ",")
            System.Threading.Tasks.Task.Run(Sub()
                         Try
                         Progress.ShowSavingData(False)

                         Dim doku As New Documents
                         Dim oTasks As Tasks

                         Dim fileDocument As Document
                         Dim pageDocument As Document

                         ' A given file becomes one document. Its type is the upper-case extension
                         ' without the dot, e.g. "scan.pdf" gives "PDF".
                         If Not [String].IsNullOrEmpty(_FileName) Then
                             'Datei
                             fileDocument = New Document(0, lcName, _
                                                          File.ReadAllBytes(_FileName), _
                                                          [String].Empty, _
                                                          [String].Empty & New Translator().GetCaption( _
                                                          "Import", GlobalInstances.Language), _
                                                          Now(), Now(), _CategoryId, _
                                                          [String].Empty, _
                                                          Guid.NewGuid.ToString, 0, _
                                                          Path.GetExtension(_FileName).ToUpper.Trim("."c), _
                                                          [String].Empty, 0, _
                                                          lcLanguages)

                             doku.Items.Add(fileDocument)
                             doku.Save()

                         Else

                             'document scanning
                             Dim _Guid As String = System.Guid.NewGuid.ToString

                             For Each pageBitmap As Bitmap In _Pages

                                 ' Each page is written to a temporary JPEG only to get its bytes,
                                 ' and the file is deleted right after reading.
                                 Dim fileName As String = Path.GetTempFileName()

                                 pageBitmap.Save(fileName, Imaging.ImageFormat.Jpeg)

                                 pageDocument = New Document(0, lcName, _
                                                           File.ReadAllBytes(fileName), _
                                                           [String].Empty, _
                                                           [String].Empty & _
                                                           New Translator().GetCaption("Import", _
                                                           GlobalInstances.Language), _
                                                           Now(), Now(), _CategoryId, _
                                                           [String].Empty, _
                                                           _Guid, 0, "JPG", _
                                                           [String].Empty, 0, _
                                                           lcLanguages)
                                 doku.Items.Add(pageDocument)
                                 File.Delete(fileName)
                             Next
                             doku.Save()

                         End If


                         ' One task is created per saved document. It uses each item's __Pk_id,
                         ' read after doku.Save has run.
                         oTasks = New Tasks

                         For Each documentItem As __document In doku.Items
                             Dim oTask As New BusinessObjects.Task(0, documentItem.__Pk_id)
                             oTasks.Items.Add(oTask)
                         Next

                         oTasks.Save()

                         Progress.Hide()

                         ' Closing goes through the first open form because this code is not on
                         ' the UI thread.
                         Application.OpenForms(0).Invoke(Sub()
                                                             Me.Close()
                                                         End Sub)
                         Catch ex As Exception
                             ' A file that can't be read or a failed save is shown, and Save can be
                             ' clicked again.
                             Progress.Hide()
                             Me.Invoke(Sub()
                                           Kernel.MsgBox.Show(ex.Message, MessageboxStyle.Error, MessageboxButtonsStyle.OK, "Scannerassistent", 0)
                                           btnSave.Enabled = True
                                       End Sub)
                         End Try
                     End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Scanning starts only when the scanner has a default source; otherwise the user gets an
    ''' information message and nothing is scanned.
    ''' </summary>
    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScan.Click

        If _TwainScanner.DefaultTwainSource IsNot Nothing Then
            _TwainScanner.StartScan()
            Return
        End If

        Kernel.MsgBox.Show("Es ist keine Scannerquelle ausgewählt.", MessageboxStyle.Information, _
            MessageboxButtonsStyle.OK, "Scannerassistent", 0)
    End Sub

    ''' <summary>
    ''' Finds the dictionary entry at the combo's SelectedIndex by counting, keeps its name, and
    ''' hands the TWAIN source with that name to the scanner. If no source has that name, only the
    ''' remembered name changes.
    ''' </summary>
    Private Sub cmbSources_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmbSources.SelectedIndexChanged

        Dim counter As Integer

        If cmbSources.SelectedItem IsNot Nothing Then
            counter = 0
            For Each source As KeyValuePair(Of String, String) In _SourceList
                If counter = cmbSources.SelectedIndex Then
                    _SelectedSource = source.Value
                    For Each dataSource As NTwain.DataSource In _TwainScanner.Sources
                        If dataSource.Name = source.Value Then
                            _TwainScanner.SetSource(dataSource)
                            Return
                        End If
                    Next
                    Return
                End If
                counter += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on Load. Outside the designer, it shows the scanning panel unless the adding mode was
    ''' set, fills the category tree and selects the node whose Name equals _CategoryId.
    ''' </summary>
    Private Sub LoadCategories(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        If DesignMode = False Then

            If _AddSingleDocument Then
                pnlScanning.Visible = True
                pnlSaving.Visible = False
            End If

            cmbCategories.Init()

            For Each _Node As TreeNode In cmbCategories.Nodes
                ' Node names must be numeric, as CInt converts each one.
                If CInt(_Node.Name) = _CategoryId Then
                    cmbCategories.SelectedNode = _Node
                    Exit For
                End If
            Next

            ' Only scanning mode touches the scanner here, so __Init must have run before the form
            ' loads in that mode.
            If btnSave.Tag <> "DocumentAddingWizard" Then

                _TwainScanner.TwainGuiType = TwainGuiType.NonModal
                CheckNavButtons()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the box is checked, stores the name of the selected source, found by index as in the
    ''' selection handler, as the default for later dialogs. The scanner is released on every close
    ''' where one exists.
    ''' </summary>
    Private Sub SaveSource(ByVal sender As Object, ByVal eventArgs As CancelEventArgs) Handles Me.Closing

        If _TwainScanner Is Nothing Then Return

        If chkSetAsDefault.Checked Then
            Dim counter As Integer = 0
            For Each source As KeyValuePair(Of String, String) In _SourceList
                If counter = cmbSources.SelectedIndex Then
                    GlobalInstances.Configurator.SetTwainSourceName(source.Value)
                    Exit For
                End If
                counter += 1
            Next
        End If

        _TwainScanner.Dispose()
    End Sub

    ''' <summary>
    ''' Switches the scanner to its custom user interface for the next scan; the system option below
    ''' sets the non-modal one, as Load does by default.
    ''' </summary>
    Private Sub radUseCustomUI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radUseCustomUI.Click
        _TwainScanner.TwainGuiType = TwainGuiType.Custom
    End Sub

    Private Sub radUseSystemUI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radUseSystemUI.Click
        _TwainScanner.TwainGuiType = TwainGuiType.NonModal
    End Sub


#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Must run before the form is shown in scanning mode. It sets the category and language list,
    ''' creates the scanner, and lists its sources by Id before binding the combo box, because
    ''' LoadSources binds only once.
    ''' </summary>
    Public Sub __Init(ByVal tnCategoryId As Integer) Implements __scanningwizardform.__Init
        _CategoryId = tnCategoryId

        cmbLanguages.Init(GetCategoryLanguages(tnCategoryId))

        _TwainScanner = New TwainScanner(Me, _SelectedSource)

        _SourceList.Clear()
        For Each ndsSource As NTwain.DataSource In _TwainScanner.Sources
            ' A source Id seen twice would make Dictionary.Add throw.
            _SourceList.Add(CStr(ndsSource.Id), ndsSource.Name)
        Next
        LoadSources()
    End Sub

    ''' <summary>
    ''' Puts the form into the naming and saving layout, both for a plain file import and as the
    ''' second step of the scan flow. Given a file name, it fills the name box and sets _FileName so
    ''' Save stores that file.
    ''' </summary>
    Public Sub __InitDocumentAddingWizard(ByVal tnCategoryId As Integer, Optional ByVal tlSmallSize As Boolean = False, _
        Optional ByVal tcFileName As String = "") Implements __scanningwizardform.__InitDocumentAddingWizard
        cmbLanguages.Init(GetCategoryLanguages(tnCategoryId))

        btnSave.Tag = "DocumentAddingWizard"

        btnSave.Text = New Translator().GetCaption("Save", GlobalInstances.Language)
        btnSave.Enabled = True
        pnlScanning.Visible = False
        pnlSaving.Visible = True

        _AddSingleDocument = False

        picIcon.Image = ImageResources.Telvanor_16x16_New_Document

        lblCaption.Text = New Translator().GetCaption("DocumentWizardMessage", _
            GlobalInstances.Language)
        Me.Text = New Translator().GetCaption("AddDocumentAssistent", GlobalInstances.Language)

        _CategoryId = tnCategoryId
        If Not String.IsNullOrEmpty(tcFileName) Then
            txtName.Text = Path.GetFileNameWithoutExtension(tcFileName)
            _FileName = tcFileName
        End If

        ' The small layout fixes the dialog at 220 pixels high and stops it from being resized or
        ' maximized.
        If tlSmallSize Then
            Me.Height = 220
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
        End If
    End Sub

    ''' <summary>
    ''' The name of the source last picked in the combo box, or empty if none was picked.
    ''' </summary>
    Public ReadOnly Property __TwainSourceName() As String Implements __scanningwizardform.__TwainSourceName
        Get
            Return _SelectedSource
        End Get
    End Property

#End Region
End Class
