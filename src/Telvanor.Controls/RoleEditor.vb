' Edits one role: its name, its category access shown as checked tree nodes, and the users
' assigned to it in a grid. Init must run first; it loads or creates the role, fills the controls
' with event capture off, then loads the role's users. Edits to the name or access tree write
' straight into the role, mark the control dirty and raise Changed, and Save persists the role
' collection. Users are edited as a copy in a modal editor and saved at once, separately from the
' role.
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Languages

Imports Telvanor.Types
Imports Telvanor.Security
Imports Krypton.Toolkit

Public Class RoleEditor
    Inherits TelvanorControl

    ''' <summary>
    ''' While False, the name and access handlers ignore changes, so filling the controls in Init
    ''' does not mark the role dirty.
    ''' </summary>
    Private _CaptureEvents As Boolean = True

    ''' <summary>
    ''' The role being edited; after Init it is the first item of _Roles.
    ''' </summary>
    Private _Role As Role
    Private _Roles As New Roles

    ''' <summary>
    ''' Users belonging to _Role, reloaded by RefreshItems and bound to the grid.
    ''' </summary>
    Private _Users As New Users

#Region "Init"
    ''' <summary>
    ''' Runs on each reload, resize and binding change. Alternating rows take the palette's checked
    ''' button colours, columns are rebuilt from User.GetColumns, and each header is translated into
    ''' the current language.
    ''' </summary>
    Private Sub InitDesign()
        Dim colEven As Color = GlobalInstances.KryptonManager.GlobalPalette.GetBackColor1(ButtonStyle.Standalone, PaletteState.CheckedNormal)
        Dim colEvenFront As Color = GlobalInstances.KryptonManager.GlobalPalette.GetContentShortTextColor1(PaletteContentStyle.ButtonStandalone, PaletteState.CheckedNormal)
        grdItems.AlternatingRowsDefaultCellStyle.BackColor = colEven
        grdItems.AlternatingRowsDefaultCellStyle.ForeColor = colEvenFront

        GridHelper.CreateColumns(Me.grdItems, User.GetColumns)

        For Each column As DataGridViewColumn In Me.grdItems.Columns
            column.HeaderText = New Translator().GetCaption(column.HeaderText, GlobalInstances.Language)
        Next
    End Sub

#End Region

#Region "Functions"
    ''' <summary>
    ''' Finds the user whose Pk_id equals the key cell of the first selected row and opens it in the
    ''' editor. Does nothing when no row is selected or no user matches.
    ''' </summary>
    Private Sub RefreshItem()
        Dim id As Integer

        If Me.grdItems.SelectedRows.Count > 0 Then
            id = CType(Me.grdItems.SelectedRows(0).Cells(c_KeyField).Value, Integer)

            For Each item As User In _Users.Items
                If item.Pk_id = id Then
                    EditItem(item)
                    Exit Sub
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Recounts users through a fresh Users object's CountInDataBase to gate the New button. Under
    ''' Demo, a count of 1 or more disables it. Under Pro, a count of 5 or more disables it, so 4
    ''' users leave it enabled and 5 disable it. Other license types leave the button's state
    ''' unchanged.
    ''' </summary>
    Private Sub RefreshItems()
        GlobalInstances.UsersCount = New Users().CountInDataBase

        Select Case GlobalInstances.LicenseType
            Case LicenseType.Demo
                If GlobalInstances.UsersCount >= 1 Then
                    btnNew.Enabled = False
                Else
                    btnNew.Enabled = True
                End If
            Case LicenseType.Pro
                If GlobalInstances.UsersCount >= 5 Then
                    btnNew.Enabled = False
                Else
                    btnNew.Enabled = True
                End If
        End Select

        ' Reloads this role's users and rebinds the grid, then reapplies the grid design.
        _Users.GetByRoleID(_Role.Pk_id)
        grdItems.DataSource = _Users.Items
        InitDesign()
    End Sub

    ''' <summary>
    ''' The dialog works on a copy, so a cancel leaves item untouched. Only on OK are the fields
    ''' copied back, the whole user collection saved and the grid reloaded.
    ''' </summary>
    Private Sub EditItem(ByVal item As User)
        Dim _User As User
        With item
            _User = New User(.Pk_id, .Name, .Password, .Output_Directory, .Email, .Fk_Role)
        End With
        Using d As New frmUserEditor
            d.Init(_User)
            If d.ShowDialog = DialogResult.OK Then
                With _User
                    item.Name = .Name
                    Using Enc As New Encryptor
                        item.Password = Enc.Decrypt(.Password)
                    End Using

                    item.Output_Directory = .Output_Directory
                    item.Email = .Email
                    item.Fk_Role = .Fk_Role
                End With
                _Users.Save()
                RefreshItems()
            End If
        End Using
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Raised after each name or access edit made while events are captured.
    ''' </summary>
    Public Event Changed()

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        If _CaptureEvents Then
            _Role.Name = txtName.Text
            MyBase.IsDirty = True

            RaiseEvent Changed()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim id As Integer

        ' After confirmation, deletes the selected user. A user for whom IsAdministrator is true
        ' is kept when it is the only entry in _Users, which holds just this role's users.
        If MsgBox.Show(msgRemove, MessageboxStyle.Information, MessageboxButtonsStyle.YesNo, lblWarning, 0) = DialogResult.Yes Then
            If Me.grdItems.SelectedRows.Count > 0 Then
                id = CType(Me.grdItems.SelectedRows(0).Cells(c_KeyField).Value, Integer)

                For Each item As User In _Users.Items
                    If item.Pk_id = id Then
                        If item.IsAdministrator() = True And _Users.Count = 1 Then
                            MsgBox.Show(msgOneAdministratorRequired, MessageboxStyle.Information, MessageboxButtonsStyle.Ok, lblWarning, 0)
                            Exit Sub
                        End If

                        _Users.DeleteById(id)
                        RefreshItems()
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        RefreshItem()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' The new user is tied to this role before it is edited.
        Dim _User As User = _Users.Add()
        _User.Fk_Role = _Role.Pk_id
        EditItem(_User)
        ' A cancelled dialog leaves it unsaved: the next Save would store it empty.
        If _User.Pk_id = 0 Then _Users.Items.Remove(_User)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshItems()
    End Sub

    Private Sub cmbAccess_Changed(sender As Object, e As EventArgs) Handles cmbAccess.Changed
        If _CaptureEvents Then
            Dim s As String = String.Empty

            ' Builds Category_Access from the checked node names, each followed by c_CommaLeft.
            ' The Trim then strips leading and trailing comma characters, so an empty selection
            ' gives an empty string.
            For Each nodeTemp As TreeNode In cmbAccess.CheckedNodes
                If nodeTemp.Checked Then
                    s &= nodeTemp.Name & c_CommaLeft
                End If
            Next

            s = s.Trim(CChar(","))
            _Role.Category_Access = s
            MyBase.IsDirty = True

            RaiseEvent Changed()
        End If
    End Sub

    Private Sub grdItems_BindingContextChanged(sender As Object, e As EventArgs) Handles grdItems.BindingContextChanged
        InitDesign()
    End Sub

    Private Sub grdItems_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellDoubleClick
        If e.RowIndex > -1 Then
            RefreshItem()
        End If
    End Sub

    Private Sub grdItems_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdItems.ColumnHeaderMouseClick
        Dim direction As System.ComponentModel.ListSortDirection

        ' The sort direction follows the glyph the clicked column currently shows; any state other
        ' than Ascending sorts descending.
        If grdItems.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
            direction = System.ComponentModel.ListSortDirection.Ascending
        Else
            direction = System.ComponentModel.ListSortDirection.Descending
        End If

        grdItems.Sort(grdItems.Columns(e.ColumnIndex), direction)
    End Sub

    Private Sub grdItems_Resize(sender As Object, e As EventArgs) Handles grdItems.Resize
        InitDesign()
    End Sub

    Private Sub grdItems_SelectionChanged(sender As Object, e As EventArgs) Handles grdItems.SelectionChanged
        ' Edit and Delete act on the first selected row, so they are enabled only while a row is
        ' selected.
        Me.btnDelete.Enabled = (Me.grdItems.SelectedRows.Count <> 0)
        Me.btnEdit.Enabled = (Me.grdItems.SelectedRows.Count <> 0)
    End Sub

    Private Sub itmDelete_Click(sender As Object, e As EventArgs) Handles itmDelete.Click
        ' The context menu items only forward to the matching buttons, so both paths run the same
        ' handler.
        Me.btnDelete.PerformClick()
    End Sub

    Private Sub itmEdit_Click(sender As Object, e As EventArgs) Handles itmEdit.Click
        Me.btnEdit.PerformClick()
    End Sub

    Private Sub itmNew_Click(sender As Object, e As EventArgs) Handles itmNew.Click
        Me.btnNew.PerformClick()
    End Sub

    Private Sub itmRefresh_Click(sender As Object, e As EventArgs) Handles itmRefresh.Click
        Me.btnRefresh.PerformClick()
    End Sub


#End Region

#Region "Methods"
    ''' <summary>
    ''' Loads the role with id lnID. When none is found, a new role is added instead, with id 0, the
    ''' translated new-role caption and empty access. cmbAccess.Init runs first so its nodes exist
    ''' before they are checked.
    ''' </summary>
    Public Sub Init(ByVal lnID As Integer)
        Me.cmbAccess.Init()

        _Roles.GetById(lnID)

        If _Roles.Count = 0 Then
            Dim _Translator As New Translator
            Dim caption As String = _Translator.GetCaption(msgNewRole, GlobalInstances.Language)
            _Role = New Role(0, caption, c_emptystring)
            _Roles.Items.Add(_Role)
        End If

        _CaptureEvents = False
        _Role = _Roles.Items(0)

        With _Role
            Me.txtName.Text = .Name

            ' Each comma-separated name in Category_Access checks the top-level node with exactly
            ' that name; names with no matching node are ignored.
            Dim branches() As String = .Category_Access.Split(","c)

            For Each branch As String In branches
                For Each nodeTemp As TreeNode In Me.cmbAccess.Nodes
                    If Not nodeTemp.Name <> branch Then
                        nodeTemp.Checked = True
                    End If
                Next
            Next

            Me.cmbAccess.RefreshCaption()
        End With

        RefreshItems()

        ' The dirty flag is cleared after loading and capture resumes only afterwards, so only
        ' later edits by the user count as changes.
        MyBase.IsDirty = False
        _CaptureEvents = True
    End Sub

    ''' <summary>
    ''' Only requires a non-empty name, showing a warning otherwise.
    ''' </summary>
    Public Function IsValid() As Boolean
        If String.IsNullOrEmpty(Me.txtName.Text) Then
            MsgBox.Show(msgRoleNameRequired, MessageboxStyle.Information, MessageboxButtonsStyle.Ok, lblWarning, 0)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Persists the role collection and clears the dirty flag; users are saved separately as each
    ''' one is edited.
    ''' </summary>
    Public Sub Save()
        _Roles.Save()
        MyBase.IsDirty = False
    End Sub

#End Region
End Class
