' Fills a tree-style combo with the categories the running application may show, and turns the
' user's pick back into a category id. Init first empties the control and reloads two icons. It
' then optionally adds an "any category" entry, loads categories according to the application
' type, leaves out the software category and assigns the whole flat node list in one step.
' ShowNodeAnyCategory must be set before Init for it to count. The two base-event handlers pass
' user selections or checks on as the single Changed event, and GetCategoryId reads back the key
' stored in the selected node's Name.
Imports Telvanor.Kernel
Imports Telvanor.BusinessObjects
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Security.Permission
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.Kernel.Security


Public Class TelvanorComboboxCategories : Inherits TelvanorComboboxTreeView


#Region " Inizializzazione "
    ''' <summary>
    ''' One list per instance, cleared at every Init so that calling Init again replaces the icons
    ''' instead of appending more: index 0 is the file icon used by the "any" node, index 1 the
    ''' folder icon used by real categories.
    ''' </summary>
    Private imgList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}
    Public Sub Init()
        If Not Me.DesignMode Then

            ' reset della combo
            Me.Nodes.Clear()
            MyBase.ResetText()
            Me.Invalidate()

            ' carica le risorse immagini
            imgList.Images.Clear()
            imgList.Images.Add(My.Resources._file)
            imgList.Images.Add(My.Resources.folders)
            Me.Images = imgList


            ' assegna il risultato alla combo 
            Dim _Result As New List(Of TreeNode)

            ' carica il nodo che rappresenta qualsiasi categoria
            If ShowNodeAnyCategory Then
                ' The caption is translated into the current language on each Init, and the node's
                ' Name is the shared "any" id rather than a category key.
                Dim nodeQualsiasiCategoria As New TreeNode(New Translator().GetCaption(StringTable.AnyCategoryCaption(), GlobalInstances.Language))
                nodeQualsiasiCategoria.Name = StringTable.AnyId()
                nodeQualsiasiCategoria.ImageIndex = 0
                nodeQualsiasiCategoria.SelectedImageIndex = 0
                _Result.Add(nodeQualsiasiCategoria)
            End If

            ' carica l'elenco delle categorie
            Dim _categories As New Categories
            ' Configurator and server load every category, a client only those allowed to the
            ' current user; any other application type leaves the list empty, so at most the "any"
            ' node appears.
            If App.GetAppType = AppType.Configuratore Or App.GetAppType = AppType.Server Then
                _categories.GetAll()
            End If
            If App.GetAppType = AppType.Client Then
                _categories.GetAllForUser(GlobalInstances.User)
            End If

            ' non aggiunge la categoria che descrive il software
            Dim software As New Categories()
            ' Looked up by its name translated into the current language, so the exclusion below
            ' works only if the stored category name matches that caption.
            software.GetByName(New Translator().GetCaption(CategoriesCaptions.Software, GlobalInstances.Language))

            ' carica l'elenco delle categorie
            For Each category As __category In _categories.Items
                ' Excludes the software category by id, comparing only against the first match
                ' found; with none found, nothing is excluded.
                If software.Items.Count = 0 OrElse Not category.__Pk_id = software.Items(0).__Pk_id Then
                    Dim node As New TreeNode(category.__Name)
                    ' The primary key is stored as text so GetCategoryId can convert it back: key
                    ' 42 becomes Name "42" and is returned as 42.
                    node.Name = category.__Pk_id.ToString()
                    node.ImageIndex = 1
                    node.SelectedImageIndex = 1
                    _Result.Add(node)
                End If
            Next

            ' assegna il risultato alla combo
            Me.Nodes = _Result
        End If
    End Sub
#End Region


#Region " Nodi padri "
    Dim privateShowNodeAnyCategory As Boolean = False
    ''' <summary>
    ''' Read only inside Init, so changing it later has no effect until Init runs again.
    ''' </summary>
    Property ShowNodeAnyCategory() As Boolean
        Get
            Return Me.privateShowNodeAnyCategory
        End Get
        Set(ByVal value As Boolean)
            Me.privateShowNodeAnyCategory = value
        End Set
    End Property
#End Region

#Region " Gestione della creazione dell'evento "
    Public Event Changed(sender As Object, e As TreeViewEventArgs)
#End Region

    ' controllo ottenimento azioni
    Private Sub _AfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Events whose Action is Unknown are ignored; with check boxes on, only check changes
        ' raise Changed, and without them only selection changes do.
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


    ''' <summary>
    ''' Returns 0 when nothing is selected, otherwise the selected node's Name converted with CInt.
    ''' </summary>
    Public Function GetCategoryId() As Integer
        If Me.SelectedNode IsNot Nothing Then
            Return CInt(Me.SelectedNode.Name)
        End If
        Return 0
    End Function
End Class
