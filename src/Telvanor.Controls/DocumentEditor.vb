' Binds a document object to an edit form: Init copies its name, comment, category, status and
' access list into the controls, and the change handlers write edits straight back into that same
' object. Each handler exits unless valueChanging is True, which Init clears while filling the
' controls. Each accepted edit sets IsDirty and raises Changed.
Imports Telvanor.Kernel
Imports Telvanor.Types

Public Class DocumentEditor
  Inherits TelvanorControl

  ''' <summary>
  ''' True lets the handlers act; Init turns it off only while it populates the controls.
  ''' </summary>
  Private valueChanging As Boolean = True
  Private doc As BusinessObjects.Document

  Public Sub New()
    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Public Event Changed()

  Public Sub Init(ByVal toDocument As BusinessObjects.Document)
    valueChanging = False
    doc = toDocument
    txtName.Text = doc.Name
    txtComment.Text = doc.Comment

    cmbCategory.Init()
    For Each node As TreeNode In cmbCategory.Nodes
      ' Node names hold numeric keys, so each is converted and compared with the stored key; the
      ' first match is selected.
      If CInt(node.Name) = toDocument.Fk_Category Then
        cmbCategory.SelectedNode = node
        Exit For
      End If
    Next

    ' Statuses depend on the category, so they load after it, using the document's category key.
    cmbStatus.Init(doc.Fk_Category)
    For Each node As TreeNode In cmbStatus.Nodes
      If CInt(node.Name) = toDocument.Fk_Status Then
        cmbStatus.SelectedNode = node
        Exit For
      End If
    Next


    cmbAccess.Init()
    ' Access is a comma-separated list; top-level and child nodes match on Name.
    For Each s As String In toDocument.Access.Split(","c)
      For Each node As TreeNode In cmbAccess.Nodes
        If node.Name = s Then
          node.Checked = True
        End If
        If node.Nodes.Count > 0 Then
          For Each subnode In node.nodes
            If subnode.Name = s Then
              subnode.Checked = True
            End If
          Next
        End If
      Next
    Next

    ' Filling the controls can fire their events, so the dirty flag is reset once loading ends.
    Me.IsDirty = False
    valueChanging = True
  End Sub

  Public Function IsValid() As Boolean
    If String.IsNullOrEmpty(txtName.Text) Then
      MsgBox.Show(Strings.Validation_EmptyValue, MessageboxStyle.Error, MessageboxButtonsStyle.Ok, Strings.Validation, 0)
      Return False
    End If
    Return True
  End Function

  Private Sub NameChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged, txtComment.TextChanged
    If Not valueChanging Then Exit Sub

    doc.Name = txtName.Text
    doc.Comment = txtComment.Text

    Me.IsDirty = True
    RaiseEvent Changed()
  End Sub

  Private Sub AccessChanged(sender As Object, e As EventArgs) Handles cmbAccess.Changed
    If Not valueChanging Then Exit Sub

    Dim access As String = String.Empty
    ' Checked names "3" and "7" give "3,7,", which the trim turns into "3,7"; with nothing
    ' checked, Access becomes empty.
    For Each t As TreeNode In cmbAccess.CheckedNodes
      If t.Checked Then access += t.Name + ","
    Next
    access = access.Trim(","c)

    doc.Access = access

    Me.IsDirty = True
    RaiseEvent Changed()
  End Sub

  Private Sub CategoryChanged(sender As Object, e As EventArgs) Handles cmbCategory.Changed
    If Not valueChanging Then Exit Sub

    doc.Fk_Category = CInt(cmbCategory.SelectedNode.Name)
    ' Statuses belong to a category, so they are reloaded, and a status of another category is
    ' dropped.
    cmbStatus.Init(doc.Fk_Category)
    cmbStatus.SelectNodeByName(doc.Fk_Status.ToString)
    ' If the old status has no node in the new category, its key becomes 0 and the caption is
    ' refreshed so no stale text shows.
    If cmbStatus.SelectedNode Is Nothing Then doc.Fk_Status = 0 : cmbStatus.RefreshCaption()

    Me.IsDirty = True
    RaiseEvent Changed()
  End Sub

  Private Sub StatusChanged(sender As Object, e As EventArgs) Handles cmbStatus.Changed
    If Not valueChanging Then Exit Sub

    ' Assumes a node is selected, since its name is converted directly to the key.
    doc.Fk_Status = CInt(cmbStatus.SelectedNode.Name)

    Me.IsDirty = True
    RaiseEvent Changed()
  End Sub

End Class
