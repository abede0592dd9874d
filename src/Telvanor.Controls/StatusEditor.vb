' A user control that edits one Status: its name in a text box, its access as checked nodes in a
' user tree, and its category in a tree combo. Init loads the status by id, or builds a new one,
' fills the controls with event handling switched off, then may narrow access to one user and
' select a category. Each user edit is written straight into the loaded Status, marks the control
' dirty and raises Changed. Save persists the collection, and the handlers expect Init to have set
' the status first.
Imports Telvanor.BusinessObjects

Imports Telvanor.Languages
Imports Telvanor.Kernel
Imports Telvanor.Types

Public Class StatusEditor
    Inherits TelvanorControl

#Region "Fields"

    ''' <summary>
    ''' Gates every edit handler, so that values Init puts into the controls are not copied back
    ''' into the status or counted as user edits.
    ''' </summary>
    Private mbCaptureEvents As Boolean = True
#End Region

#Region "Properties"
    ''' <summary>
    ''' The current status loaded into the status editor.
    ''' </summary>
    Private mcStatus As Status
    ''' <summary>
    ''' Item 0 is the status being edited, and Save persists this whole collection, so a new status
    ''' added here by Init is saved too.
    ''' </summary>
    Private mcStatuses As New Statuses


#End Region

#Region "Constructors"
    ''' <summary>
    ''' Create a new instance of a status editor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "UI Events"

#Region "Forms"
    ''' <summary>
    ''' Raised after each user edit has been applied to the loaded status and the control marked
    ''' dirty.
    ''' </summary>
    Public Event Changed()

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtName.TextChanged

        Change()
    End Sub

    Private Sub Name_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Change()
    End Sub

    ''' <summary>
    ''' Shared by the name handlers; it copies the text box into the status name.
    ''' </summary>
    Private Sub Change()

        If Not Me.mbCaptureEvents Then Return
        Me.mcStatus.Name = Me.txtName.Text

        Me.IsDirty = True
        RaiseEvent Changed()
    End Sub
#End Region

#Region "Combos"

    Private Sub User_Changed(ByVal sender As System.Object, ByVal e As EventArgs) _
        Handles cmbAccess.Changed

        If Not Me.mbCaptureEvents Then Return

        Dim result As String = String.Empty

        ' Builds a comma-separated list of checked node names; nodes "3" and "7" give "3,7," and
        ' the trim turns that into "3,7", while no checked nodes give an empty string.
        For Each oNode As TreeNode In Me.cmbAccess.CheckedNodes
            If oNode.Checked = True Then
                result &= oNode.Name & ","
            End If
        Next
        result = result.Trim(New Char() {","c})
        Me.mcStatus.Access = result

        Me.IsDirty = True
        RaiseEvent Changed()
    End Sub


    Private Sub Category_Changed(ByVal sender As System.Object, ByVal e As TreeViewEventArgs) _
    Handles cmbCategory.Changed

        If Not Me.mbCaptureEvents Then Return
        ' The selected node's Name holds the category id, so CInt throws if it is not numeric.
        Me.mcStatus.Fk_Category = CInt(Me.cmbCategory.SelectedNode.Name)

        Me.IsDirty = True
        RaiseEvent Changed()
    End Sub
#End Region

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Load the status with the given id into the editor, or a new status
    ''' when none is found.
    ''' </summary>
    ''' <param name="tnId">The id of the status to be edited.</param>
    ''' <param name="tcUser">An optional user to grant access.</param>
    ''' <param name="tnCategoryId">An optional category to select.</param>
    Public Sub Init(ByVal tnId As Integer, Optional ByVal tcUser As String = "", Optional ByVal tnCategoryId As Integer = 0)

        ' The access tree is filled first, so its nodes exist when the stored access is checked
        ' below.
        Me.cmbAccess.Init()


        Me.mcStatuses.GetById(tnId)

        ' When no status has this id, a new one with id 0, a translated caption and access for all
        ' users is added, so Items(0) below works in both cases.
        If Me.mcStatuses.Count = 0 Then
            Dim lcCaption As String = New Translator().GetCaption(TextId.NewStatus, GlobalInstances.Language)
            Me.mcStatus = New Status(0, lcCaption, Constants.AllUsers, tnCategoryId)
            Me.mcStatuses.Items.Add(Me.mcStatus)
        End If

        ' Setting txtName.Text fires TextChanged, so capture must be off before the controls are
        ' filled.
        Me.mbCaptureEvents = False

        Me.mcStatus = CType(Me.mcStatuses.Items.Item(0), Status)
        Me.txtName.Text = Me.mcStatus.Name

        ' Each comma-separated entry checks every node with that name at the top level or one
        ' level down; deeper nodes are never matched.
        For Each lcUser As String In Me.mcStatus.Access.Split(New [Char]() {","c})
            For Each oNode As TreeNode In Me.cmbAccess.Nodes
                If oNode.Name = lcUser Then oNode.Checked = True
                If oNode.Nodes.Count > 0 Then
                    ' Top-level nodes and sub-nodes match on Name.
                    For Each oSubNode In oNode.Nodes
                        If oSubNode.Name = lcUser Then oSubNode.Checked = True
                    Next
                End If
            Next
        Next

        Me.IsDirty = False
        Me.mbCaptureEvents = True

        ' With a known user, a matching child under a checked top-level node is checked and Access
        ' becomes only that user's id.
        If Not String.IsNullOrEmpty(tcUser) Then

            Dim oUser As New Users
            oUser.GetByName(tcUser)

            If oUser.Count > 0 Then
                For Each oNode As TreeNode In Me.cmbAccess.Nodes
                    If oNode.Checked = True Then
                        For Each oSubNode In oNode.Nodes
                            If oSubNode.Name = oUser.Item(0).Pk_id.ToString Then
                                oSubNode.Checked = True
                                Me.mcStatus.Access = oUser.Item(0).Pk_id.ToString
                            End If
                        Next
                    End If
                Next
            End If
        End If

        Me.cmbAccess.RefreshCaption()

        ' A category id of 0 falls back to the status's own category; the node whose Name parses
        ' to that id is selected.
        If tnCategoryId = 0 Then tnCategoryId = Me.mcStatus.Fk_Category
        Me.cmbCategory.Init()
        For Each oNode In Me.cmbCategory.Nodes
            If CInt(oNode.Name) = tnCategoryId Then Me.cmbCategory.SelectedNode = oNode
        Next

    End Sub
    ''' <summary>
    ''' Check if the status form is in a valid state.
    ''' </summary>
    Public Function IsValid() As Boolean


        ' Only the text box is checked, not the status object.
        If String.IsNullOrEmpty(Me.txtName.Text) Then
            Telvanor.Kernel.MsgBox.Show(TextId.NonEmptyName, MessageboxStyle.Normal, MessageboxButtonsStyle.OK, IconResource.Warning, 0)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Save the status.
    ''' </summary>
    Public Sub Save()
        ' Saving clears the dirty flag, whether the status was loaded or newly created.
        Me.mcStatuses.Save()
        Me.IsDirty = False
    End Sub

    ''' <summary>
    ''' Suspends layout on all three panels; EndUpdate resumes them and should follow each call.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
    End Sub

    Public Overrides Sub EndUpdate()
        Me.TableLayoutPanel1.ResumeLayout()
        Me.TableLayoutPanel2.ResumeLayout()
        Me.TableLayoutPanel3.ResumeLayout()
    End Sub

#End Region

End Class
