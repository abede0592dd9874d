' Offers a fixed choice of document sources, with captions translated into the current language,
' and reports the user's changes. Init rebuilds the icons and nodes each time, optionally starting
' with an "any source" entry when ShowNodeAnySource was set beforehand, followed by company, local
' archive and file-only entries in that order. Each node's Name holds a StringTable id that
' callers can compare against. Check or selection changes by the user are forwarded through
' Changed, depending on whether check boxes are on.
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Security.Permission
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.Kernel.Security


Public Class TelvanorComboboxSource : Inherits TelvanorComboboxTreeView


#Region " Inizializzazione "
    ''' <summary>
    ''' Cleared on each Init; the order here fixes the ImageIndex of the nodes below: 0 for "any",
    ''' then 1, 2 and 3 for the three sources.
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
            imgList.Images.Add(My.Resources.folders)
            imgList.Images.Add(My.Resources.server_link)
            imgList.Images.Add(My.Resources.folder)
            Me.Images = imgList

            ' assegna il risultato alla combo 
            Dim _Result As New List(Of TreeNode)

            ' carica il nodo che rappresenta qualsiasi sorgente
            If ShowNodeAnySource Then
                ' Present only when ShowNodeAnySource is true at the time Init runs; its Name is
                ' the shared "any" id.
                Dim nodeQualsiasiSorgente As New TreeNode(New Translator().GetCaption(StringTable.AnySourceCaption(), GlobalInstances.Language))
                nodeQualsiasiSorgente.Name = StringTable.AnyId()
                nodeQualsiasiSorgente.ImageIndex = 0
                nodeQualsiasiSorgente.SelectedImageIndex = 0
                _Result.Add(nodeQualsiasiSorgente)
            End If

            ' carica le opzioni
            ' azienda
            Dim nodeAzienda As New TreeNode(New Translator().GetCaption(StringTable.CompanySourceCaption(), GlobalInstances.Language))
            ' Each source is identified by a fixed id in Name rather than by its translated
            ' caption, so code reading the selection does not depend on the language.
            nodeAzienda.Name = StringTable.CompanySourceId()
            nodeAzienda.ImageIndex = 1
            nodeAzienda.SelectedImageIndex = 1
            _Result.Add(nodeAzienda)
            ' archivio locale
            Dim nodeArchivioLocale As New TreeNode(New Translator().GetCaption(StringTable.LocalArchiveCaption(), GlobalInstances.Language))
            nodeArchivioLocale.Name = StringTable.LocalArchiveId()
            nodeArchivioLocale.ImageIndex = 2
            nodeArchivioLocale.SelectedImageIndex = 2
            _Result.Add(nodeArchivioLocale)
            ' magazzino
            Dim nodeMagazzino As New TreeNode(New Translator().GetCaption(StringTable.OnlyFileCaption(), GlobalInstances.Language))
            ' Translated with the only-file caption and identified by the only-file id, this is
            ' the last entry in the list.
            nodeMagazzino.Name = StringTable.OnlyFileId()
            nodeMagazzino.ImageIndex = 3
            nodeMagazzino.SelectedImageIndex = 3
            _Result.Add(nodeMagazzino)

            ' assegna il risultato alla combo
            Me.Nodes = _Result
        End If
    End Sub
#End Region

#Region " Nodi padri "
    Private _ShowNodeAnySource As Boolean = False
    ''' <summary>
    ''' Not read by anything except Init, so toggling it has no visible effect until Init runs
    ''' again.
    ''' </summary>
    Property ShowNodeAnySource() As Boolean
        Get
            Return Me._ShowNodeAnySource
        End Get
        Set(ByVal value As Boolean)
            Me._ShowNodeAnySource = value
        End Set
    End Property
#End Region

#Region " Gestione della creazione dell'evento "
    Public Event Changed(sender As Object, e As EventArgs)
#End Region

    ' controllo ottenimento azioni
    Private Sub _AfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Unknown actions are ignored; in check-box mode only check changes raise Changed.
        If Not e.Action = TreeViewAction.Unknown Then
            If MyBase.UseCheckBoxes Then
                RaiseEvent Changed(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Without check boxes, a user selection with a known action raises Changed, passing the
    ''' TreeViewEventArgs on as EventArgs.
    ''' </summary>
    Private Sub _AfterSelect(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterSelect
        If Not e.Action = TreeViewAction.Unknown Then
            If Not MyBase.UseCheckBoxes Then
                RaiseEvent Changed(sender, e)
            End If
        End If
    End Sub


End Class
