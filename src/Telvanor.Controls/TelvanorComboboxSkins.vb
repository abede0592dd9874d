' Lists the available visual themes and preselects the one currently active. Init adds a default
' entry, one entry per Krypton palette mode other than Custom, and one per application theme
' palette tagged as Custom. It then selects the node whose text matches the global palette mode,
' or the configured custom palette name when that mode is Custom, and refreshes the caption. User
' changes are forwarded as Changed, and GetValue returns the Names of checked nodes.
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Security.Permission
Imports Telvanor.Languages
Imports Telvanor.Signer
Imports Telvanor.ObjectFactory
Imports Krypton.Toolkit
Imports Telvanor.ThemePalettes


Public Class TelvanorComboboxSkins : Inherits TelvanorComboboxTreeView


#Region " Inizializzazione "
    ''' <summary>
    ''' Holds a single style icon, so every node uses index 0; it is cleared on each Init so
    ''' repeated calls keep just that one icon.
    ''' </summary>
    Private imgList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}
    Public Sub Init()
        If Not Me.DesignMode Then

            Me.Nodes.Clear()
            MyBase.ResetText()
            Me.Invalidate()

            ' carica le risorse immagini
            imgList.Images.Clear()
            imgList.Images.Add(My.Resources.style)
            Me.Images = imgList

            ' resituisce l'alberatura principale delle skins
            Dim _Result As New List(Of TreeNode)

            ' carica e aggiunge le palette Krypton
            _Result.Add(New TreeNode(PaletteModeManager.Microsoft365Blue.ToString()) With {.Text = StringTable.DefaultPaletteCaption(), .Name = CInt(PaletteModeManager.Microsoft365Blue), .Tag = PaletteModeManager.Microsoft365Blue, .ImageIndex = 0, .SelectedImageIndex = 0})
            ' The default entry added just above shows a caption but carries Microsoft365Blue,
            ' which this loop adds again under its own enum name; Tag holds the palette mode and
            ' Name its numeric value as text.
            For Each pal As PaletteModeManager In System.Enum.GetValues(GetType(PaletteModeManager))
                If Not pal = PaletteModeManager.Custom Then
                    _Result.Add(New TreeNode(pal.ToString()) With {.Name = CInt(pal), .Tag = pal, .ImageIndex = 0, .SelectedImageIndex = 0})
                End If
            Next

            ' carica e aggiunge le palette in uso
            For Each pal As ThemePalettes.ThemePalettes In System.Enum.GetValues(GetType(ThemePalettes.ThemePalettes))
                ' Theme nodes keep the enum name in Name and are tagged Custom, while the visible
                ' text swaps the theme prefix for the "any extension" id, the same swap used when
                ' matching the selection below.
                _Result.Add(New TreeNode(pal.ToString()) With {.Name = pal.ToString(), .Tag = PaletteModeManager.Custom, .Text = pal.ToString().Replace(StringTable.ThemePrefix(), StringTable.AnyExtensionId()), .ImageIndex = 0, .SelectedImageIndex = 0})
            Next

            ' assegna il risultato alla combo
            Me.Nodes = _Result

            ' seleziona la skin corrente
            For Each i As TreeNode In Me.Nodes ' cerca prima tra le skins krypton
                ' For a built-in mode the first node whose text equals the mode name is selected,
                ' which is the enum-named node rather than the default entry whose text is a
                ' caption; if nothing matches, no node is selected here.
                If Not GlobalInstances.KryptonManager.GlobalPaletteMode = PaletteModeManager.Custom Then
                    If i.Text = GlobalInstances.KryptonManager.GlobalPaletteMode.ToString() Then
                        Me.SelectedNode = i
                        Exit For
                    End If
                Else ' nessuna skin krypton selezionata: verifica se quella custom corrisponde
                    ' The configured custom name goes through the same prefix replacement as the
                    ' node text, so both sides are compared in the same form.
                    If i.Text.ToString() = GlobalInstances.Configurator.PaletteCustomName.Replace(StringTable.ThemePrefix(), StringTable.AnyExtensionId()) Then
                        Me.SelectedNode = i
                        Exit For
                    End If
                End If
            Next

            ' aggiorna la caption della combo
            MyBase.RefreshCaption()

        End If
    End Sub
#End Region

#Region " Gestione della creazione dell'evento "
    Public Event Changed(sender As Object, e As EventArgs)
#End Region

    ' controllo ottenimento azioni
    Private Sub _AfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Unknown actions are skipped, so the SelectedNode assignment in Init is reported only if
        ' the base control gives it a known action; which handler raises Changed depends on
        ' UseCheckBoxes.
        If Not e.Action = TreeViewAction.Unknown Then
            If MyBase.UseCheckBoxes Then
                RaiseEvent Changed(sender, e)
            End If
        End If
    End Sub
    Private Sub _AfterSelect(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterSelect
        If Not e.Action = TreeViewAction.Unknown Then
            If Not MyBase.UseCheckBoxes Then
                RaiseEvent Changed(sender, e)
            End If
        End If
    End Sub


#Region " Metodi pubblici "
    ''' <summary>
    ''' Outside the designer, returns the Name of each checked node: the numeric text for Krypton
    ''' modes and the enum name for theme palettes.
    ''' </summary>
    Public Function GetValue() As List(Of String)
        If Me.DesignMode Then Return New List(Of String)

        Dim _result As New List(Of String)
        ' carica i dati
        For Each node In Me.Nodes
            If node.Checked Then
                _result.Add(node.Name)
            End If
        Next
        Return _result
    End Function
#End Region

End Class
