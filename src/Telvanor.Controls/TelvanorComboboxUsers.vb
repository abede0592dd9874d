' A dropdown tree control that lists users grouped under role nodes. Init must be called to fill
' it: it resets the control, loads the icons, looks up the signed-in user and their role, and
' assigns the built node list. The two tree handlers turn user-driven check or select actions into
' a single Changed event.
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Languages
Public Class TelvanorComboboxUsers
    Inherits TelvanorComboboxTreeView

    Public Event Changed(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Index 0 holds the role icon and index 1 the user icon, matching the ImageIndex values set in
    ''' Init.
    ''' </summary>
    Private il As New System.Windows.Forms.ImageList With {.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit, .ImageSize = New System.Drawing.Size(16, 16), .TransparentColor = System.Drawing.Color.Transparent}

    Public Sub Init()
        If Me.DesignMode Then Exit Sub
        Me.Nodes.Clear()
        Me.ResetText()
        Me.Invalidate()
        il.Images.Clear()
        il.Images.Add(LibImages.spKeyUser)
        il.Images.Add(LibImages.spUser)
        Me.Images = il
        Dim aNodeList As New List(Of TreeNode)

        Dim activeuser As New Users
        activeuser.GetByName(GlobalInstances.User)
        ' Proceeds only when exactly one user matches the name; otherwise the tree stays empty
        ' after the clear above.
        If activeuser.Count = 1 Then
            Dim activerole As New Roles
            activerole.GetById(activeuser.Items.Item(0).Fk_Role)
            If activerole.Count = 1 Then
                aNodeList.Clear()
                Dim usersList As New Users
                ' When the user's role name equals the translated "All" caption, the role list is
                ' replaced with every role, so all roles appear; otherwise only the user's own
                ' role is shown.
                If activerole.Items(0).Name = (New Translator).GetCaption(RolesCaptions.All, GlobalInstances.Language) Then
                    activerole.GetAll()
                End If

                For Each rl As Role In activerole.Items
                    ' Role nodes carry a "Role_" prefix while user nodes use the bare id, so node
                    ' names tell the two kinds apart.
                    Dim aRootnode As New TreeNode(rl.Name) With {.Name = "Role_" & rl.Pk_id.ToString}
                    aRootnode.ImageIndex = 0
                    aRootnode.SelectedImageIndex = 0
                    aNodeList.Add(aRootnode)
                    usersList.GetByRoleID(rl.Pk_id)
                    For Each usr As User In usersList.Items
                        Dim aNode As New TreeNode(usr.Name) With {.Name = usr.Pk_id.ToString}
                        aNode.ImageIndex = 1
                        aNode.SelectedImageIndex = 1
                        aRootnode.Nodes.Add(aNode)
                    Next
                Next
                Me.Nodes = aNodeList
            End If
        End If
    End Sub

    Private Sub HandleAfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Me.AfterCheck
        ' An Unknown action means the change came from code, so such changes raise no Changed
        ' event.
        If Not e.Action = TreeViewAction.Unknown Then
            If Me.UseCheckBoxes Then RaiseEvent Changed(sender, e)
        End If
    End Sub

    Private Sub HandleAfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Me.AfterSelect
        If Not e.Action = TreeViewAction.Unknown Then
            ' Without checkboxes, Changed fires only for leaf nodes: users, or a role that has no
            ' users.
            If Not Me.UseCheckBoxes And e.Node.Nodes.Count = 0 Then
                RaiseEvent Changed(sender, e)
            End If
        End If
    End Sub

End Class
