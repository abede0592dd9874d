' A user control that works as a combo box whose drop-down list is a tree view hosted in a
' separate popup form. The closed control shows a caption made by drawing a Krypton text box into
' a bitmap, plus an icon taken from the selected node's image. The drop button, caption and icon
' open the popup below the control, and deactivating the popup hides it and stamps the hide time.
' Tree selection and check events rebuild the caption through _SetDatabinding and are raised again
' as this control's events. When the control sits on another frmPopup, that parent's CanHide is
' held false and restored about 300 ms after this popup hides.
Imports System.Threading
Imports Telvanor.Types
Imports Krypton.Toolkit

Public Class TelvanorComboboxTreeView

#Region "Private Properties"
    ''' <summary>
    ''' Only sleeps 300 ms off the UI thread. Its completion, raised back on the UI thread,
    ''' re-enables the parent popup's CanHide.
    ''' </summary>
    Private WithEvents _BackgroundWorker As New System.ComponentModel.BackgroundWorker
    Private WithEvents _Container As New frmPopup
    Private WithEvents _TrvItems As New KryptonTreeView
    Public WithEvents Images As New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16), .TransparentColor = Color.Transparent}
    ''' <summary>
    ''' Owned by the control: each caption write disposes the old bitmap and assigns a new one.
    ''' </summary>
    Private bm_img_cloneCaption As Bitmap = Nothing
    ''' <summary>
    ''' Stays true until SetDropDownWidth is called. While true, Resize keeps the drop-down width
    ''' equal to the control width.
    ''' </summary>
    Private lb_base_SetDropDownWidth As Boolean = True
    ''' <summary>
    ''' Re-entrancy guard so that checking child nodes inside the AfterCheck handler does not
    ''' cascade again or raise duplicate events.
    ''' </summary>
    Private lb_check As Boolean = True

    Private lc_base_Text As String = String.Empty
    Private ln_DropDownHeight As Integer = 100
    Private ln_DropDownWidth As Integer
    ''' <summary>
    ''' A far-past default lets the first _OpenPopUp pass the 0.1 s reopen check.
    ''' </summary>
    Private lo_base_lastPopupHide As DateTime = #1/1/1800#
    Private lb_UseCheckBoxes As Boolean = False
#End Region

#Region "Public Events"
    Public Event AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs)
    Public Event AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
#End Region

#Region "Constructor"
    Public Sub New()

        ' This call is required by the Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Private Methods"
    Private Sub _BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _BackgroundWorker.DoWork
        Thread.Sleep(300)
    End Sub

    Private Sub _BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _BackgroundWorker.RunWorkerCompleted
        ' The worker is only started by _Container_Deactivate when the parent form is exactly
        ' frmPopup, so this cast matches that case.
        CType(Me.ParentForm, frmPopup).CanHide = True
    End Sub

    Private Sub Container_Deactivate(sender As Object, e As EventArgs) Handles _Container.Deactivate
        Call _Container_Deactivate()
    End Sub

    Private Sub Container_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Container.VisibleChanged
        If _Container.Visible = False Then
            lo_base_lastPopupHide = Now()
        End If
    End Sub

    Private Sub _Container_Deactivate()
        ' Moves focus back to this control before the popup hides.
        Me.Select()
        _Container.Hide()
        ' Compares exact types, so a form derived from frmPopup does not take this path.
        If Me.ParentForm.GetType() Is GetType(frmPopup) Then
            CType(Me.ParentForm, frmPopup).CanHide = False
            ' RunWorkerAsync throws while the worker is busy. A deactivation within the 300 ms
            ' leaves the running delay in place.
            If _BackgroundWorker.IsBusy = False Then
                _BackgroundWorker.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Samples pixel (1,1) of the rendered text box as its background colour and paints both
    ''' picture boxes with it, so they blend with the caption bitmap.
    ''' </summary>
    Private Sub _VariablesForCaption()
        Dim ll_color As Color
        Dim lbmp_Area As Bitmap = New Bitmap(KryptonTextBox1.Width, KryptonTextBox1.Height)
        KryptonTextBox1.DrawToBitmap(lbmp_Area, New Rectangle(0, 0, KryptonTextBox1.Width, KryptonTextBox1.Height))
        ll_color = lbmp_Area.GetPixel(1, 1)
        lbmp_Area.Dispose()
        picCaption.BackColor = ll_color
        picIcon.BackColor = ll_color
    End Sub

    Private Sub _pic_Caption_Write(tcCaption As String)
        ' A zero-sized Bitmap cannot be created. Exiting here also leaves lc_base_Text unchanged,
        ' so the Text getter keeps returning the previous caption.
        If picCaption.Width = 0 Or picCaption.Height = 0 Then Exit Sub

        lc_base_Text = tcCaption
        If bm_img_cloneCaption IsNot Nothing Then
            bm_img_cloneCaption.Dispose()
        End If
        bm_img_cloneCaption = New Bitmap(picCaption.Width, picCaption.Height)
        KryptonTextBox1.Size = picCaption.Size
        KryptonTextBox1.Text = tcCaption

        Dim lbmp_Area As Bitmap = New Bitmap(KryptonTextBox1.Width, KryptonTextBox1.Height)
        KryptonTextBox1.DrawToBitmap(lbmp_Area, New Rectangle(0, 0, KryptonTextBox1.Width, KryptonTextBox1.Height))
        Using g As Graphics = Graphics.FromImage(bm_img_cloneCaption)
            ' Skips the text box border. For a 100x20 caption the source is (2,2,97,17) and the
            ' destination is (3,0,97,17), which shifts the text one pixel right and two pixels up.
            g.DrawImage(lbmp_Area, New Rectangle(3, 0, KryptonTextBox1.Width - 3, KryptonTextBox1.Height - 3),
                New Rectangle(2, 2, KryptonTextBox1.Width - 3, KryptonTextBox1.Height - 3),
                GraphicsUnit.Pixel)
        End Using
        lbmp_Area.Dispose()
        picCaption.Image = bm_img_cloneCaption
    End Sub

    Private Sub _OpenPopUp()

        ' The popup stamps lo_base_lastPopupHide when it hides. A click on the drop button first
        ' deactivates an open popup, so a reopen within 0.1 s is that same click and is ignored.
        If Now().Subtract(lo_base_lastPopupHide).TotalSeconds < 0.1 Then Exit Sub
        If Me.ParentForm.GetType() Is GetType(frmPopup) Then
            CType(Me.ParentForm, frmPopup).CanHide = False
        End If
        ' Screen position of the tree view's top-left corner, moved down by its height so the
        ' popup opens just beneath it.
        Dim llo_pointReference As Point = Me.PointToScreen(Me.KryptonTreeView1.Location)
        llo_pointReference.Y += Me.KryptonTreeView1.Size.Height
        ' The tree is added and sized only on the first open. DropDownHeight or drop-down width
        ' changes made after that do not resize the popup.
        If _TrvItems.Parent Is Nothing Then
            _Container.Controls.Add(_TrvItems)
            _Container.Size = New Size(ln_DropDownWidth, ln_DropDownHeight)
            ' Leaves a one-pixel margin on every side of the popup.
            _TrvItems.Size = New Size(ln_DropDownWidth - 2, ln_DropDownHeight - 2)
            _TrvItems.Location = New Point(1, 1)
            _TrvItems.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        End If
        _Container.Location = llo_pointReference
        _Container.Show()

        _Container.Focus()
    End Sub

    Private Sub _TrvItems_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles _TrvItems.AfterCheck
        ' Checks made from code arrive as Unknown, so only user clicks cascade and raise
        ' AfterCheck.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        If lb_check = False Then Exit Sub
        lb_check = False
        ' Only direct children take the parent's state. Grandchildren are not changed, and a
        ' parent is not updated when its children change.
        If e.Node.Nodes.Count > 0 Then
            For Each ln As TreeNode In e.Node.Nodes
                ln.Checked = e.Node.Checked
            Next
        End If
        _SetDatabinding()
        RaiseEvent AfterCheck(sender, e)
        lb_check = True
    End Sub

    Private Sub _TrvItems_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles _TrvItems.AfterSelect
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        _SetDatabinding()
        ' Without checkboxes, choosing a leaf closes the popup. Choosing a node that has children
        ' keeps it open.
        If lb_UseCheckBoxes = False And e.Node.Nodes.Count = 0 Then Me._Container_Deactivate()
        RaiseEvent AfterSelect(sender, e)
    End Sub

    ''' <summary>
    ''' Also fires when the clicked node is already selected, which AfterSelect does not. A single
    ''' mouse selection can therefore raise AfterSelect twice.
    ''' </summary>
    Private Sub _TrvItems_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles _TrvItems.NodeMouseClick
        _SetDatabinding()
        If lb_UseCheckBoxes = False And e.Node.Nodes.Count = 0 Then Me._Container_Deactivate()
        RaiseEvent AfterSelect(sender, New TreeViewEventArgs(_TrvItems.SelectedNode, TreeViewAction.ByMouse))
    End Sub

    Private Sub _SetDatabinding()
        If lb_UseCheckBoxes = False Then
            If _TrvItems.SelectedNode IsNot Nothing Then
                _pic_Caption_Write(_TrvItems.SelectedNode.Text)
                ' Falls back to ImageKey when ImageIndex is -1. For example, index 2 shows
                ' Images(2).
                If _TrvItems.SelectedNode.ImageIndex > -1 Then
                    picIcon.Image = Images.Images(_TrvItems.SelectedNode.ImageIndex)
                Else
                    picIcon.Image = Images.Images(_TrvItems.SelectedNode.ImageKey)
                End If
            Else
                _pic_Caption_Write(String.Empty)
                picIcon.Image = Nothing
            End If
        Else
            ' Scans only the roots and their direct children, and a root with children is never
            ' listed itself. Checked leaf A plus child B1 gives "A | B1 | ", then "A | B1 |" after
            ' Trim, then "A | B1 " after Trim("|").
            Dim lcDescription As String = String.Empty
            For Each lnFor As TreeNode In _TrvItems.Nodes
                If lnFor.Nodes.Count = 0 Then
                    If lnFor.Checked = True Then lcDescription &= lnFor.Text & " | "
                Else
                    For Each ltnNode As TreeNode In lnFor.Nodes
                        If ltnNode.Checked = True Then lcDescription &= ltnNode.Text & " | "
                    Next
                End If
            Next
            lcDescription = lcDescription.Trim()
            lcDescription = lcDescription.Trim("|"c)
            ' In checkbox mode the icon is always the first image, if there is one.
            If Images.Images.Count > 0 Then
                picIcon.Image = Images.Images(0)
            End If
            _pic_Caption_Write(lcDescription)
        End If
    End Sub

    ''' <summary>
    ''' Every invalidation re-samples the background colour and re-renders the caption from the tree
    ''' state.
    ''' </summary>
    Private Sub Control_Invalidated(sender As Object, e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated
        _VariablesForCaption()
        _SetDatabinding()
    End Sub

    Private Sub ComboboxTreeView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _TrvItems.ImageList = Images
        _TrvItems.CheckBoxes = lb_UseCheckBoxes
        _VariablesForCaption()
    End Sub

    Private Sub ComboboxTreeView_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        If lb_base_SetDropDownWidth = True Then ln_DropDownWidth = Me.Width
    End Sub

    Private Sub KryptonTree_DropDown(sender As Object, e As ContextPositionMenuArgs) Handles KryptonDropButton1.DropDown
        _OpenPopUp()
    End Sub

    ''' <summary>
    ''' The caption opens the popup on MouseDown, while the icon opens it on Click.
    ''' </summary>
    Private Sub picCaption_Click(sender As Object, e As EventArgs) Handles picIcon.Click, picCaption.MouseDown
        _OpenPopUp()
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' The getter follows the same two-level rule as the checkbox caption. The setter matches by
    ''' Name against root nodes only, copies Checked without cascading to children, and does not
    ''' refresh the caption.
    ''' </summary>
    Public Property CheckedNodes() As List(Of TreeNode)
        Get
            Dim lltrResult As New List(Of TreeNode)
            For Each ltnMain As TreeNode In Me._TrvItems.Nodes
                If ltnMain.Nodes.Count > 0 Then
                    For Each ltnNode As TreeNode In ltnMain.Nodes
                        If ltnNode.Checked = True Then lltrResult.Add(ltnNode)
                    Next
                Else
                    If ltnMain.Checked = True Then lltrResult.Add(ltnMain)
                End If
            Next
            Return lltrResult
        End Get
        Set(value As List(Of TreeNode))
            For Each ltnMain As TreeNode In value
                For Each ltnNode As TreeNode In Me._TrvItems.Nodes
                    If ltnMain.Name = ltnNode.Name Then ltnNode.Checked = ltnMain.Checked
                Next
            Next
        End Set
    End Property

    Public Property DropDownHeight() As Integer
        Get
            Return ln_DropDownHeight
        End Get
        Set(value As Integer)
            ln_DropDownHeight = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a new list of the root nodes. The setter replaces all roots but leaves
    ''' the caption stale until _SetDatabinding runs.
    ''' </summary>
    Public Overloads Property Nodes() As List(Of TreeNode)
        Get
            Dim lltrResult As New List(Of TreeNode)
            For Each ltnMain As TreeNode In Me._TrvItems.Nodes
                lltrResult.Add(ltnMain)
            Next
            Return lltrResult
        End Get
        Set(value As List(Of TreeNode))
            Me._TrvItems.ImageList = Me.Images
            Me._TrvItems.Nodes.Clear()
            For Each ltnMain As TreeNode In value
                Me._TrvItems.Nodes.Add(ltnMain)
            Next
        End Set
    End Property

    Public Overloads Property SelectedNode As TreeNode
        Get
            Return Me._TrvItems.SelectedNode
        End Get
        Set(value As TreeNode)
            ' A selection made in code raises AfterSelect with Unknown, which the handler skips,
            ' so the caption is refreshed here instead.
            Me._TrvItems.SelectedNode = value
            _SetDatabinding()
        End Set
    End Property

    ''' <summary>
    ''' The setter only renders the caption and does not select a node. The next _SetDatabinding,
    ''' for example on Invalidated, overwrites it with the tree's state.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return lc_base_Text
        End Get
        Set(value As String)
            _pic_Caption_Write(value)
        End Set
    End Property

    Public Property UseCheckBoxes() As Boolean
        Get
            Return lb_UseCheckBoxes
        End Get
        Set(value As Boolean)
            ' The Load handler also copies the stored flag to the tree.
            lb_UseCheckBoxes = value
            _TrvItems.CheckBoxes = value
        End Set
    End Property

    Public Sub RefreshCaption()
        _SetDatabinding()
    End Sub

    ''' <summary>
    ''' Rebuilds the caption from the tree instead of clearing it.
    ''' </summary>
    Public Overrides Sub ResetText()
        _SetDatabinding()
    End Sub

    Public Sub SelectNodeByName(tcName As String)
        For Each ltnMain As TreeNode In Me._TrvItems.Nodes
            ' Searches only root nodes and stops at the first match. If there is no match, the
            ' selection is unchanged.
            If ltnMain.Name = tcName Then Me.SelectedNode = ltnMain : Exit For
        Next
    End Sub

    ''' <summary>
    ''' Fixes the width and stops Resize from tracking the control width. It only takes effect if
    ''' called before the first popup is opened.
    ''' </summary>
    Public Sub SetDropDownWidth(tnWidth As Integer)
        ln_DropDownWidth = tnWidth
        lb_base_SetDropDownWidth = False
    End Sub

#End Region
End Class
