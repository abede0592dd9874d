' Lets the user choose the interface language and skin, stores each choice in a Configurator and
' raises Changed. Init must run first: it loads six flag images, fills the language tree combo
' with six nodes whose positions match maLanguages, and selects the configurator's current
' language. While Init runs, _captureEvents is False, so its own selections are not written back;
' IsDirty is cleared at the end. After that, the two AfterSelect handlers record user picks, set
' IsDirty and raise Changed. The skin handler also applies the palette to the global
' KryptonManager, minimizing the parent form while it does so.
Imports Telvanor.Types
Imports Krypton.Toolkit
Imports Telvanor.ThemePalettes
Imports Telvanor.Languages
Imports Telvanor.Kernel
Public Class PreferencesEditor
    Inherits Controls.TelvanorControl

    ''' <summary>
    ''' False while Init fills the lists, True otherwise. The AfterSelect handlers
    ''' act only when it is True, so loading never writes back to the configurator or raises
    ''' Changed.
    ''' </summary>
    Dim _captureEvents As Boolean = True
    ''' <summary>
    ''' Set only by Init; both handlers compare against it and write to it.
    ''' </summary>
    Dim _configurator As Configurator
    ''' <summary>
    ''' Image index n is the flag of the language at maLanguages(n), so each node's ImageIndex
    ''' equals its position.
    ''' </summary>
    Private _imlBranchImageList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}

    Public Event Changed()
    ''' <summary>
    ''' Maps node position to language, e.g. node index 4 (Deutsch) gives German; must stay in the
    ''' same order as the nodes and images built in Init.
    ''' </summary>
    Private Shared ReadOnly maLanguages As Languages.Languages() = {Languages.Languages.English, Languages.Languages.Spanish, Languages.Languages.French, Languages.Languages.Italian, Languages.Languages.German, Languages.Languages.Russian}

    ''' <summary>
    ''' Pair each call with EndUpdate so layout of the three panels resumes.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        TableLayoutPanel2.SuspendLayout()
        TableLayoutPanel3.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
    End Sub

    Public Overrides Sub EndUpdate()
        TableLayoutPanel2.ResumeLayout()
        TableLayoutPanel3.ResumeLayout()
        TableLayoutPanel1.ResumeLayout()
    End Sub

    Public Sub Init(toConfigurator As Configurator)

        _captureEvents = False
        _configurator = toConfigurator

        ' Clearing first lets Init run again without duplicating images.
        _imlBranchImageList.Images.Clear()
        _imlBranchImageList.Images.Add(My.Resources.Branch_EN)
        _imlBranchImageList.Images.Add(My.Resources.Branch_ES)
        _imlBranchImageList.Images.Add(My.Resources.Branch_FR)
        _imlBranchImageList.Images.Add(My.Resources.Branch_IT)
        _imlBranchImageList.Images.Add(My.Resources.Branch_DE)
        _imlBranchImageList.Images.Add(My.Resources.Branch_RU)
        cmbLanguage.Images = _imlBranchImageList

        cmbSkin.Init()
        Dim Countries As New List(Of TreeNode)

        Dim tvnEN As New TreeNode("English")
        tvnEN.Name = "en-EN"
        tvnEN.ImageIndex = 0
        tvnEN.SelectedImageIndex = 0
        Countries.Add(tvnEN)

        Dim tvnES As New TreeNode("Español")
        tvnES.Name = "es-ES"
        tvnES.ImageIndex = 1
        tvnES.SelectedImageIndex = 1
        Countries.Add(tvnES)

        Dim tvnFR As New TreeNode("Français")
        tvnFR.Name = "fr-FR"
        tvnFR.ImageIndex = 2
        tvnFR.SelectedImageIndex = 2
        Countries.Add(tvnFR)

        Dim tvnIT As New TreeNode("Italiano")
        tvnIT.Name = "it-IT"
        tvnIT.ImageIndex = 3
        tvnIT.SelectedImageIndex = 3
        Countries.Add(tvnIT)

        Dim tvnDE As New TreeNode("Deutsch")
        tvnDE.Name = "de-DE"
        tvnDE.ImageIndex = 4
        tvnDE.SelectedImageIndex = 4
        Countries.Add(tvnDE)

        Dim tvnRU As New TreeNode("Русский")
        tvnRU.Name = "ru-RU"
        tvnRU.ImageIndex = 5
        tvnRU.SelectedImageIndex = 5
        Countries.Add(tvnRU)

        ' maLanguages holds the Languages value of each node by position.
        cmbLanguage.Nodes = Countries
        ' Selects the first node whose language equals the configurator's, e.g. French selects
        ' node 2; if none matches, no node is selected.
        For Each newNode As TreeNode In cmbLanguage.Nodes
            If maLanguages(newNode.Index) = toConfigurator.Language Then cmbLanguage.SelectedNode = newNode : Exit For
        Next
        cmbLanguage.RefreshCaption()

        ' Loading is not a user change, so the editor starts clean.
        IsDirty = False
        _captureEvents = True

    End Sub

    ''' <summary>
    ''' No setting here can be invalid, so validation always passes.
    ''' </summary>
    Public Overloads Function IsValid() As Boolean
        Return True
    End Function

    Private Sub cmbLanguage_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles cmbLanguage.AfterSelect
        ' Action Unknown marks selections made in code, so only user picks count; choosing the
        ' language already stored does nothing.
        If e.Action <> TreeViewAction.Unknown AndAlso _captureEvents AndAlso _configurator.Language <> maLanguages(cmbLanguage.SelectedNode.Index) Then
            _configurator.Language = maLanguages(cmbLanguage.SelectedNode.Index)
            MsgBox.Show(My.Resources.LanguageChange, MessageboxStyle.Confirmation, MessageboxButtonsStyle.Ok, My.Resources.LanguageChangeTitle, 0)
            IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub cmbSkin_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles cmbSkin.AfterSelect
        If e.Action <> TreeViewAction.Unknown AndAlso _captureEvents AndAlso Not cmbSkin.SelectedNode Is Nothing Then
            Dim ChangeIt As Boolean = False
            ' True when a custom theme is active and a different-named node is picked, i.e.
            ' switching between two custom themes.
            If _
            (GlobalInstances.KryptonManager.GlobalPaletteMode = PaletteModeManager.Custom) And
            (_configurator.PaletteCustomName <> cmbSkin.SelectedNode.Name.ToString) Then
                ChangeIt = True
            Else
                ChangeIt = False
            End If

            ' Also change when the node's mode differs from the active one; picking the
            ' already-active custom theme leaves ChangeIt False and nothing happens.
            If GlobalInstances.KryptonManager.GlobalPaletteMode <> CType(cmbSkin.SelectedNode.Tag, PaletteModeManager) Then
                ChangeIt = True
            End If

            If ChangeIt Then
                ' The form is restored once the new palette is in place.
                ParentForm.WindowState = FormWindowState.Minimized
                _configurator.Palette = cmbSkin.SelectedNode.Tag
                If cmbSkin.SelectedNode.Tag = PaletteModeManager.Custom Then
                    _configurator.PaletteCustomName = cmbSkin.SelectedNode.Name.ToString

                    Dim kp As New KryptonPalette
                    Dim tp As ThemePalettes.ThemePalettes
                    ' The node Name must be a ThemePalettes member name, or Enum.Parse throws.
                    tp = System.Enum.Parse(GetType(ThemePalettes.ThemePalettes), _configurator.PaletteCustomName)
                    kp.Import(ThemePalettesLibrary.GetThemePalette(tp))
                    GlobalInstances.KryptonManager.GlobalPalette = kp
                Else
                    GlobalInstances.KryptonManager.GlobalPaletteMode = cmbSkin.SelectedNode.Tag

                    ' Built-in modes keep no custom name, so the comparison in the first test
                    ' starts afresh.
                    _configurator.PaletteCustomName = String.Empty

                End If
                ParentForm.WindowState = FormWindowState.Normal
                IsDirty = True
                RaiseEvent Changed()
            End If
        End If
    End Sub

End Class
