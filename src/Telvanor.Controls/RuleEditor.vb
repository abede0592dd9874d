' Edits one rule record through form controls. Init loads the rule by id, or creates an unsaved
' default, and fills the text boxes, checkboxes, access tree and condition editor with event
' capture switched off. After that, each control's change handler copies the control values back
' into the rule, marks it dirty and raises Changed. IsValid checks for a name and Save persists
' the rule collection. Init must run before editing, because moRule is only assigned there.
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Languages
Imports Telvanor.Kernel.GlobalInstances
Imports Telvanor.Types
Public Class RuleEditor
    Inherits TelvanorControl

    Public Event Changed()
    ''' <summary>
    ''' Init clears this while it fills the controls, so those changes made in code are not written
    ''' back and do not mark the editor dirty.
    ''' </summary>
    Private mbCaptureEvents As Boolean = True
    Private moRule As Rule
    ''' <summary>
    ''' Save persists this collection, so a default rule added by Init is saved through it as well.
    ''' </summary>
    Private ReadOnly moRules As New Rules

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Suspends layout of the three panels and the condition editor; each call needs a matching
    ''' EndUpdate to resume layout.
    ''' </summary>
    Public Overrides Sub BeginUpdate()
        TableLayoutPanel1.SuspendLayout()
        TableLayoutPanel2.SuspendLayout()
        TableLayoutPanel3.SuspendLayout()

        ConditionEditor1.BeginUpdate()
    End Sub

    Public Overrides Sub EndUpdate()
        TableLayoutPanel1.ResumeLayout()
        TableLayoutPanel2.ResumeLayout()
        TableLayoutPanel3.ResumeLayout()

        ConditionEditor1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Init the control from the database
    ''' </summary>
    Public Sub Init(tnId As Integer, Optional tcUser As String = "")
        cmbAccess.Init()
        cmbUsers.Init()
        moRules.GetById(tnId)

        ' When no rule matches tnId, for example id 0, a default rule named with the translated
        ' kName caption and id 0 is added, so Items(0) below always exists.
        If moRules.Count = 0 Then
            Dim loTranslator As New Languages.Translator
            Dim lcNewName As String = loTranslator.GetCaption(kName, GlobalInstances.Language)
            moRule = New Rule(0, lcNewName, kEmpty, kEmpty, kEmpty, False, False, False, kEmpty)
            moRules.Items.Add(moRule)
        End If

        mbCaptureEvents = False
        moRule = moRules.Items(0)

        ' Init the gui
        txtName.Text = moRule.Name
        txtOutputDirectory.Text = moRule.Output_Directory
        txtEmail.Text = moRule.Email
        chkUseOutputDirectory.Checked = moRule.Use_Output_Directory
        chkUseEmail.Checked = moRule.Use_Email

        ' Access is a comma-separated list. Top-level nodes and child nodes are matched by Name.
        ' An empty Access splits into one empty entry.
        For Each lcAccessName As String In moRule.Access.Split(CChar(","))
            ' Only top-level nodes and their direct children are compared, so an Access of "3,7"
            ' checks the nodes named 3 and 7 on either of those two levels.
            For Each loTreeNode As TreeNode In cmbAccess.Nodes
                If loTreeNode.Name = lcAccessName Then
                    loTreeNode.Checked = True
                End If
                If loTreeNode.Nodes.Count > 0 Then
                    For Each loSubTreeNode In loTreeNode.Nodes
                        If loSubTreeNode.Name = lcAccessName Then
                            loSubTreeNode.Checked = True
                        End If
                    Next
                End If
            Next
        Next

        ConditionEditor1.LoadCondition(moRule.Condition)
        ' Reset after loading so that a freshly loaded rule counts as unchanged.
        IsDirty = False
        mbCaptureEvents = True

        'Select access of the current user
        If Not String.IsNullOrEmpty(tcUser) Then
            Dim loUsers As New Telvanor.BusinessObjects.Users
            loUsers.GetByName(tcUser)
            If loUsers.Count > 0 Then
                For Each loTreeNode As TreeNode In cmbAccess.Nodes
                    For Each loSubTreeNode In loTreeNode.Nodes
                        If loSubTreeNode.Name = loUsers.Items(0).Pk_id.ToString Then
                            loSubTreeNode.Checked = True
                            ' Adds the user's id to Access without duplicates: "3,7" with user 9
                            ' becomes "3,7,9", "9" stays "9", and an empty Access becomes "9".
                            ' IsDirty is not set by this change.
                            moRule.Access = String.Join(",", moRule.Access.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Union({loUsers.Items(0).Pk_id.ToString}))
                        End If
                    Next
                Next
            End If
        End If

        cmbAccess.RefreshCaption()
    End Sub

    ''' <summary>
    ''' Check if the currently selected values are valid. If not false is returned and the error is shown
    ''' </summary>
    Public Function IsValid() As Boolean
        ' Only the name is required; the other fields may be empty.
        If String.IsNullOrEmpty(txtName.Text) Then
            MsgBox.Show(StringId.ValueIsRequired, MessageboxStyle.Alert, MessageboxButtonsStyle.Ok, StringId.Validate, MessageboxDefaultButtonStyle.Button1)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Persist the changes
    ''' </summary>
    Public Overloads Sub Save()

        moRules.Save()
        IsDirty = False
    End Sub

    ''' <summary>
    ''' Set the value of every control in the property
    ''' </summary>
    Private Sub LoadPropertyValue()
        If mbCaptureEvents Then

            moRule.Name = txtName.Text
            ' Carriage returns at either end of the condition text are removed before it is
            ' stored.
            moRule.Condition = ConditionEditor1.GetCondition.Trim(CChar(vbCr))
            moRule.Output_Directory = txtOutputDirectory.Text
            moRule.Email = txtEmail.Text
            moRule.Use_Output_Directory = chkUseOutputDirectory.Checked
            moRule.Use_Email = chkUseEmail.Checked

            IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        LoadPropertyValue()
    End Sub
    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged
        LoadPropertyValue()
    End Sub
    Private Sub txtOutputDirectory_Changed(sender As Object, e As EventArgs) Handles txtOutputDirectory.Changed
        LoadPropertyValue()
    End Sub
    Private Sub chk_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseEmail.CheckedChanged, chkUseOutputDirectory.CheckedChanged
        LoadPropertyValue()
    End Sub
    Private Sub ConditionEditor1_Changed() Handles ConditionEditor1.Changed
        LoadPropertyValue()
    End Sub

    Private Sub CmbAccess_Changed(sender As Object, e As EventArgs) Handles cmbAccess.Changed
        If mbCaptureEvents Then
            Dim lcAccess As String = String.Empty
            ' Joins the names of checked nodes with commas and then trims the trailing comma:
            ' nodes 3 and 7 give "3,7," and then "3,7", and no checked nodes give an empty Access.
            For Each loTreeNode As TreeNode In cmbAccess.CheckedNodes
                If loTreeNode.Checked Then
                    lcAccess &= loTreeNode.Name & ","
                End If
            Next
            lcAccess = (lcAccess.Trim(CChar(",")))

            moRule.Access = lcAccess

            IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub CmbDefaultUsers_Changed(sender As Object, e As EventArgs) Handles cmbUsers.Changed
        If cmbUsers.SelectedNode IsNot Nothing Then
            ' Nodes whose name starts with kDefaultUserGroupId only show a no-permissions message
            ' and copy nothing.
            If cmbUsers.SelectedNode.Name.StartsWith(kDefaultUserGroupId) Then
                MsgBox.Show(StringId.NoPermissions, MessageboxStyle.Alert, MessageboxButtonsStyle.Ok, StringId.Information, MessageboxDefaultButtonStyle.Button1)
            Else
                ' The id is used as a Boolean, so a node named 0 is False and is skipped.
                If CInt(cmbUsers.SelectedNode.Name) Then
                    Dim loUsers As New Telvanor.BusinessObjects.Users
                    loUsers.GetById(CInt(cmbUsers.SelectedNode.Name))

                    If loUsers.Count > 0 Then
                        ' Setting these text boxes fires their change handlers, which copy the new
                        ' values into the rule through LoadPropertyValue and mark the editor
                        ' dirty.
                        txtEmail.Text = loUsers.Items(0).Email
                        txtOutputDirectory.Text = loUsers.Items(0).Output_Directory
                    End If
                End If
            End If
        End If
    End Sub
End Class
