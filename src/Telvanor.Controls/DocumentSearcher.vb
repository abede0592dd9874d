' A search panel control that collects a text query and filters (source, created and edited date
' ranges, extension, category, status) and hands them to its host through the Search event. Init
' fills the filter pickers only while Initialized is False, holding a flag so that Changed is not
' raised while fields load, then clears IsDirty. Later text edits set IsDirty and raise Changed.
' Pressing Return in the text box or clicking Find runs DoSearch, which hides the parent form,
' widens each date range to whole days and raises Search. CategoryId should be set before Init,
' since Init uses it to preselect a category and to load the statuses.
Imports Telvanor.Types

Public Class DocumentSearcher
    Inherits TelvanorControl

    Public Event Changed()
    Public Event Search(ByVal tcSearchString As String, ByVal tnSource As Integer, _
                        ByVal toCreatedFrom As DateTime, ByVal toCreatedTo As DateTime, _
                        ByVal toEditedFrom As DateTime, ByVal toEditedTo As DateTime, _
                        ByVal tcExtension As String, ByVal tnCategoryId As Integer, _
                        ByVal tnStatusId As Integer)

    ''' <summary>
    ''' When False, SetAsChanged neither marks the control dirty nor raises Changed.
    ''' </summary>
    Private mbChangeFromFind As Boolean = True

    Private mnCategoryId As Integer
    Private mlInitialized As Boolean = False

    Public Sub New()

        MyBase.New()

        Me.InitializeComponent()

    End Sub

    Public Property CategoryId() As Integer
        Get
            Return Me.mnCategoryId
        End Get
        Set(ByVal value As Integer)
            Me.mnCategoryId = value
        End Set
    End Property

    Public Property Initialized() As Boolean
        Get
            Return Me.mlInitialized
        End Get
        Set(ByVal value As Boolean)
            Me.mlInitialized = value
        End Set
    End Property


    Public Sub Init(ByVal tcSearchString As String)
        If Not Me.mlInitialized Then
            ' Loading the fields below is no change of the user's, so Changed stays unraised.
            Me.mbChangeFromFind = False
            ' All four date pickers start at the same fixed date, and DoSearch sends whatever they
            ' hold, so an untouched range reaches the host with that date.
            Me.dtpEditedFrom.Value = #1/1/1800#
            Me.dtpEditedTo.Value = #1/1/1800#
            Me.dtpCreatedFrom.Value = #1/1/1800#
            Me.dtpCreatedTo.Value = #1/1/1800#

            Me.cmbSource.ShowNodeAnySource = True
            Me.cmbSource.Init()
            ' DoSearch reads SelectedNode.Name for source, extension and category without a check,
            ' so each needs a selection.
            Me.cmbSource.SelectedNode = Me.cmbSource.Nodes.Item(0)
            Me.cmbExtension.ShowNodeAnyExtension = True
            Me.cmbExtension.Init()
            Me.cmbExtension.SelectedNode = Me.cmbExtension.Nodes.Item(0)
            Me.cmbCategory.ShowNodeAnyCategory = True
            Me.cmbCategory.Init()

            For Each oNode As TreeNode In Me.cmbCategory.Nodes
                ' A node whose Name is not numeric makes CDbl throw. If no Name matches
                ' mnCategoryId, no category is selected here.
                If CDbl(oNode.Name) = Me.mnCategoryId Then
                    Me.cmbCategory.SelectedNode = oNode
                End If
            Next

            Me.cmbStatus.ShowNodeAnyCategory = True
            Me.cmbStatus.Init(Me.mnCategoryId)
            Me.cmbStatus.SelectedNode = Me.cmbStatus.Nodes.Item(0)
            Me.txtSearchString.Text = tcSearchString

            ' Cleared after loading so the freshly filled panel counts as unchanged.
            Me.IsDirty = False
            Me.mbChangeFromFind = True

            Me.mlInitialized = True
        End If
    End Sub

    Private Sub txtSearchString_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchString.TextChanged
        Me.SetAsChanged()
    End Sub

    Private Sub SetAsChanged()
        If Me.mbChangeFromFind Then
            Me.IsDirty = True
            RaiseEvent Changed()
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.DoSearch()
    End Sub

    Public Sub Save()
        ' Only clears IsDirty; no field values are stored.
        Me.IsDirty = False
    End Sub

    Private Sub DoSearch()
        Dim lnStatusId As Integer
        Dim lnCategoryId As Integer
        Dim lcExtension As String
        Dim lnEditedFrom As Date
        Dim lnEditedTo As Date
        Dim lnCreatedFrom As Date
        Dim lnCreatedTo As Date
        ' Holds the source node's numeric Name minus one, e.g. Name "3" gives 2.
        Dim lnDbList As Integer

        ' The control must sit on a form, since ParentForm is used without a check.
        Me.ParentForm.Hide()

        ' Impost il DB
        lnDbList = CInt(Me.cmbSource.SelectedNode.Name) - 1

        ' Imposta le date
        lnEditedFrom = Me.dtpEditedFrom.Value
        ' Strips the time of day. For example, 14:37:25.500 loses 37 minutes, then 14 hours, then
        ' 25 seconds, then 500 ms, leaving 00:00:00 of the same day.
        lnEditedFrom = lnEditedFrom.AddMinutes(0 - lnEditedFrom.Minute)
        lnEditedFrom = lnEditedFrom.AddHours(0 - lnEditedFrom.Hour)
        lnEditedFrom = lnEditedFrom.AddSeconds(0 - lnEditedFrom.Second)
        lnEditedFrom = lnEditedFrom.AddMilliseconds(0 - lnEditedFrom.Millisecond)

        lnEditedTo = Me.dtpEditedTo.Value
        lnEditedTo = lnEditedTo.AddMinutes(0 - lnEditedTo.Minute)
        lnEditedTo = lnEditedTo.AddHours(0 - lnEditedTo.Hour)
        lnEditedTo = lnEditedTo.AddSeconds(0 - lnEditedTo.Second)
        lnEditedTo = lnEditedTo.AddMilliseconds(0 - lnEditedTo.Millisecond)

        ' Midnight plus 24 hours minus 1 ms gives 23:59:59.999 of the chosen day, so the range
        ' includes that whole last day.
        lnEditedTo = lnEditedTo.AddHours(24)
        lnEditedTo = lnEditedTo.AddMilliseconds(-1)

        lnCreatedFrom = Me.dtpCreatedFrom.Value
        lnCreatedFrom = lnCreatedFrom.AddMinutes(0 - lnCreatedFrom.Minute)
        lnCreatedFrom = lnCreatedFrom.AddHours(0 - lnCreatedFrom.Hour)
        lnCreatedFrom = lnCreatedFrom.AddSeconds(0 - lnCreatedFrom.Second)
        lnCreatedFrom = lnCreatedFrom.AddMilliseconds(0 - lnCreatedFrom.Millisecond)

        lnCreatedTo = Me.dtpCreatedTo.Value
        lnCreatedTo = lnCreatedTo.AddMinutes(0 - lnCreatedTo.Minute)
        lnCreatedTo = lnCreatedTo.AddHours(0 - lnCreatedTo.Hour)
        lnCreatedTo = lnCreatedTo.AddSeconds(0 - lnCreatedTo.Second)
        lnCreatedTo = lnCreatedTo.AddMilliseconds(0 - lnCreatedTo.Millisecond)

        lnCreatedTo = lnCreatedTo.AddHours(24)
        lnCreatedTo = lnCreatedTo.AddMilliseconds(-1)

        lcExtension = Me.cmbExtension.SelectedNode.Name
        lnCategoryId = CInt(Me.cmbCategory.SelectedNode.Name)

        ' 0 is sent when no status node is selected.
        lnStatusId = 0
        If Not Me.cmbStatus.SelectedNode Is Nothing Then
            lnStatusId = CInt(Me.cmbStatus.SelectedNode.Name)
        End If

        RaiseEvent Search(Me.txtSearchString.Text, lnDbList, lnCreatedFrom, lnCreatedTo, lnEditedFrom, lnEditedTo, lcExtension, lnCategoryId, lnStatusId)
    End Sub

    Private Sub txtSearchString_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchString.KeyDown
        ' The key is marked handled and suppressed so the text box does not process Return itself
        ' before the search runs.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            e.SuppressKeyPress = True
            Me.DoSearch()
        End If
    End Sub

    Private Sub cmbCategory_Changed(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles cmbCategory.Changed
        ' The status list is reloaded for the newly chosen category's id.
        Me.cmbStatus.Init(CInt(Me.cmbCategory.SelectedNode.Name))
    End Sub

End Class
