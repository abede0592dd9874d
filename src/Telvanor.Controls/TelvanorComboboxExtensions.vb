' Lists the file extensions known to FileTypeChecker as flat, uppercase entries with a matching
' icon, plus an optional "any extension" entry. Init rebuilds the icons and nodes from scratch and
' assigns them together, so ShowNodeAnyExtension must be set before calling it. The base control's
' check and select events are turned into one Changed event, chosen by whether check boxes are in
' use.
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Security.Permission
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.Kernel.Security


Public Class TelvanorComboboxExtensions : Inherits TelvanorComboboxTreeView


#Region " Inizializzazione "
    ''' <summary>
    ''' Cleared at every Init so repeated calls do not pile up icons; only the first icon has no key
    ''' and is reached by index, the others are reached by key from ImageKey.
    ''' </summary>
    Private imgList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}
    Public Sub Init()
        If Not Me.DesignMode Then
            Me.Nodes.Clear()
            MyBase.ResetText()
            Me.Invalidate()

            ' carica le risorse immagini
            imgList.Images.Clear()
            imgList.Images.Add(My.Resources._file)
            ' Keyed images are matched by the key strings from StringTable, so a node shows one of
            ' these icons only when its ImageKey equals one of those keys.
            imgList.Images.Add(StringTable.ExtensionDll(), My.Resources.dlls)
            imgList.Images.Add(StringTable.ExtensionHtm(), My.Resources.file_code)
            imgList.Images.Add(StringTable.ExtensionPdf(), My.Resources.pdf)
            imgList.Images.Add(StringTable.ExtensionJpg(), My.Resources.image_file)
            Me.Images = imgList


            ' assegna il risultato alla combo 
            Dim _Result As New List(Of TreeNode)

            ' carica l'alberatura delle estensioni
            If ShowNodeAnyExtension Then
                Dim nodeTutte As New TreeNode(New Translator().GetCaption(StringTable.AnyExtensionCaption(), GlobalInstances.Language))
                nodeTutte.Name = StringTable.AnyExtensionId()
                nodeTutte.ImageIndex = 0
                nodeTutte.SelectedImageIndex = 0
                _Result.Add(nodeTutte)
            End If

            ' carica tutte le estensioni supportate
            Dim ext As List(Of String) = FileTypeChecker.GetListOfExtensions()
            For Each i As String In ext
                ' Trim removes dots at both ends before uppercasing, so ".pdf" gives "PDF", used
                ' both as the visible text and as the node's Name.
                Dim _name As String = i.Trim("."c).ToUpper()
                Dim node As New TreeNode(_name)
                node.Name = _name

                ' The check uses the untrimmed extension, so BitmapExtensions must hold entries in
                ' the same form that GetListOfExtensions returns; every match shares the Jpg image
                ' key.
                If FileTypeChecker.BitmapExtensions.Contains(i) Then
                    node.ImageKey = StringTable.ExtensionJpg()
                    node.SelectedImageKey = StringTable.ExtensionJpg()
                Else
                    node.ImageKey = _name
                    node.SelectedImageKey = _name
                End If

                _Result.Add(node)
            Next

            ' assegna le estensioni alla combo
            Me.Nodes = _Result
        End If
    End Sub
#End Region

#Region " Nodi padri "
    Private _ShowNodeAnyExtension As Boolean = False
    ''' <summary>
    ''' Read only by Init; set it beforehand to get the "any extension" node, whose Name is the "any
    ''' extension" id instead of an extension.
    ''' </summary>
    Property ShowNodeAnyExtension() As Boolean
        Get
            Return Me._ShowNodeAnyExtension
        End Get
        Set(ByVal value As Boolean)
            Me._ShowNodeAnyExtension = value
        End Set
    End Property
#End Region

#Region " Gestione della creazione dell'evento "
    Public Event Changed(sender As Object, e As EventArgs)
#End Region

    ' controllo ottenimento azioni
    Private Sub _AfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Actions reported as Unknown are skipped, and only the event that fits the current
        ' check-box mode raises Changed, which passes on the TreeViewEventArgs.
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

End Class
