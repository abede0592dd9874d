' Offers the six interface languages as flag-marked entries and reports which of them are checked.
' Init builds the nodes in a fixed order, assigns them, then checks those whose Name appears in
' the list passed in, and refreshes the caption so it shows those checks. GetValue reads the
' checked names back in node order. User checks or selections reach callers through Changed,
' depending on whether check boxes are on.
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Security.Permission
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.Kernel.Security


Public Class TelvanorComboboxLanguages : Inherits TelvanorComboboxTreeView


#Region " Inizializzazione "
    ''' <summary>
    ''' Cleared on each Init; the flag order here defines the ImageIndex used by each language node
    ''' below, Italian at 0 through German at 5.
    ''' </summary>
    Private imgList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}
    ''' <summary>
    ''' toLanguages holds language ids to pre-check and must not be Nothing, because the loop below
    ''' iterates it; an empty list leaves every node unchecked.
    ''' </summary>
    Public Sub Init(toLanguages As List(Of String))
        If Not Me.DesignMode Then

            Me.Nodes.Clear()
            MyBase.ResetText()
            Me.Invalidate()

            ' carica le risorse immagini
            imgList.Images.Clear()
            imgList.Images.Add(My.Resources.flag_italy)
            imgList.Images.Add(My.Resources.flag_uk)
            imgList.Images.Add(My.Resources.flag_spanish)
            imgList.Images.Add(My.Resources.flag_franch)
            imgList.Images.Add(My.Resources.flag_polish)
            imgList.Images.Add(My.Resources.flag_german)
            imgList.Images.Add(My.Resources.flag_scots)
            Me.Images = imgList

            ' assegna il risultato alla combo 
            Dim _Result As New List(Of TreeNode)

            ' carica le opzioni
            ' italiano
            Dim nodeItaliano As New TreeNode(StringTable.ItalianCaption())
            ' The Name carries the language id that toLanguages is compared with and that GetValue
            ' returns; the caption comes straight from StringTable without translation.
            nodeItaliano.Name = StringTable.ItalianId()
            nodeItaliano.ImageIndex = 0
            nodeItaliano.SelectedImageIndex = 0
            _Result.Add(nodeItaliano)
            ' inglese
            Dim nodeInglese As New TreeNode(StringTable.EnglishCaption())
            nodeInglese.Name = StringTable.EnglishId()
            nodeInglese.ImageIndex = 1
            nodeInglese.SelectedImageIndex = 1
            _Result.Add(nodeInglese)
            ' spagnolo
            Dim nodeSpagnolo As New TreeNode(StringTable.SpanishCaption())
            nodeSpagnolo.Name = StringTable.SpanishId()
            nodeSpagnolo.ImageIndex = 2
            nodeSpagnolo.SelectedImageIndex = 2
            _Result.Add(nodeSpagnolo)
            ' france
            Dim nodeFrancese As New TreeNode(StringTable.FrenchCaption())
            nodeFrancese.Name = StringTable.FrenchId()
            nodeFrancese.ImageIndex = 3
            nodeFrancese.SelectedImageIndex = 3
            _Result.Add(nodeFrancese)
            ' polacco
            Dim nodePolacco As New TreeNode(StringTable.PolishCaption())
            nodePolacco.Name = StringTable.PolishId()
            nodePolacco.ImageIndex = 4
            nodePolacco.SelectedImageIndex = 4
            _Result.Add(nodePolacco)
            ' tedesco
            Dim nodeTedesco As New TreeNode(StringTable.GermanCaption())
            nodeTedesco.Name = StringTable.GermanId()
            nodeTedesco.ImageIndex = 5
            nodeTedesco.SelectedImageIndex = 5
            _Result.Add(nodeTedesco)

            ' Checks are applied only after this assignment, on the nodes read back from Nodes, so
            ' they land on what the control actually holds.
            Me.Nodes = _Result

            ' Each id is compared with every node's Name, and ids that match no node are ignored:
            ' passing the English id and an unknown id checks only the English node.
            For Each toLanguage As String In toLanguages
                For Each n As TreeNode In Me.Nodes
                    If n.Name = toLanguage Then
                        n.Checked = True
                    End If
                Next
            Next
            ' Called once after all checks so the combo's text reflects the pre-checked languages.
            MyBase.RefreshCaption()

        End If
    End Sub
#End Region

#Region " Gestione della creazione dell'evento "
    Public Event Changed(sender As Object, e As EventArgs)
#End Region

    ' controllo ottenimento azioni
    Private Sub _AfterCheck(sender As Object, e As TreeViewEventArgs) Handles MyBase.AfterCheck
        ' Unknown actions are skipped, and Changed is raised from the check handler in check-box
        ' mode and from the select handler otherwise.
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
    ''' Returns an empty list in the designer, otherwise the Names of checked nodes in display
    ''' order, for example just the English id if only that node is checked.
    ''' </summary>
    Public Function GetValue() As List(Of String)
        If Me.DesignMode Then Return New List(Of String)
        Dim _result As New List(Of String)
        For Each node In Me.Nodes
            If node.Checked Then
                _result.Add(node.Name)
            End If
        Next
        Return _result
    End Function
End Class
