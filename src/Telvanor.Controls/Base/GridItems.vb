Imports System.ComponentModel
Imports Telvanor.Reflection.Reflection.Telvanor.Controls

''' <summary>
''' A BindingList that a bound grid can sort by any public property.
''' </summary>
Public Class SortableBindingList(Of T)
    Inherits BindingList(Of T)

    Private lbSorted As Boolean
    Private loDirection As ListSortDirection
    Private loProperty As PropertyDescriptor

    Public Sub New(toList As IList(Of T))
        MyBase.New(toList)
    End Sub

    Protected Overrides ReadOnly Property SupportsSortingCore As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property IsSortedCore As Boolean
        Get
            Return lbSorted
        End Get
    End Property

    Protected Overrides ReadOnly Property SortDirectionCore As ListSortDirection
        Get
            Return loDirection
        End Get
    End Property

    Protected Overrides ReadOnly Property SortPropertyCore As PropertyDescriptor
        Get
            Return loProperty
        End Get
    End Property

    Protected Overrides Sub ApplySortCore(prop As PropertyDescriptor, direction As ListSortDirection)
        Dim loSorted As List(Of T) = Me.Items.OrderBy(Function(x) prop.GetValue(x), Comparer(Of Object).Create(Function(a, b) Comparer.Default.Compare(a, b))).ToList()
        If direction = ListSortDirection.Descending Then loSorted.Reverse()
        For i As Integer = 0 To loSorted.Count - 1
            Me.Items(i) = loSorted(i)
        Next
        loProperty = prop
        loDirection = direction
        lbSorted = True
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
    End Sub

    Protected Overrides Sub RemoveSortCore()
        lbSorted = False
        loProperty = Nothing
    End Sub

End Class

''' <summary>
''' One row of the documents grid.
''' </summary>
Public Class DocumentForGrid

    Public Sub New(tnPk_id As Integer, tcName As String, tcSource As String, toCreated As Date, toEdited As Date, tnConfidence As Single, tcType As String, tnFk_Category As Integer, tcGroup_id As String, tcAccess As String, tcStatus As String)
        Pk_id = tnPk_id
        Name = tcName
        Source = tcSource
        Created_Date = toCreated
        Edited_Date = toEdited
        Confidence = tnConfidence
        Type = tcType
        Fk_Category = tnFk_Category
        Group_id = tcGroup_id
        Access = tcAccess
        Status = tcStatus
    End Sub

    Public Property Pk_id As Integer
    Public Property Name As String
    Public Property Source As String
    Public Property Created_Date As Date
    Public Property Edited_Date As Date
    Public Property Confidence As Single
    Public Property Type As String
    Public Property Fk_Category As Integer
    Public Property Group_id As String
    Public Property Access As String
    Public Property Status As String

    ''' <summary>
    ''' New columns on every call; header texts are caption keys.
    ''' </summary>
    Public Shared Function GetColumns() As DataGridViewColumn()
        Return {NewColumn(Captions.DocumentId, "Pk_id", "Id", False),
                NewColumn("colName", "Name", "Name", True),
                NewColumn("colType", "Type", "Type", True),
                NewColumn("colStatus", "Status", "Status", True),
                NewColumn("colSource", "Source", "Source", True),
                NewColumn("colAccess", "Access", "Access", True),
                NewColumn("colCreated", "Created_Date", "Created", True),
                NewColumn("colEdited", "Edited_Date", "Edited", True),
                NewColumn("colConfidence", "Confidence", "Confidence", True),
                NewColumn(Captions.GroupId, "Group_id", "Group", False)}
    End Function

    Friend Shared Function NewColumn(tcName As String, tcProperty As String, tcHeader As String, tlVisible As Boolean) As DataGridViewColumn
        Return New DataGridViewTextBoxColumn With {.Name = tcName, .DataPropertyName = tcProperty, .HeaderText = tcHeader,
            .Visible = tlVisible, .ReadOnly = True, .SortMode = DataGridViewColumnSortMode.Automatic,
            .AutoSizeMode = If(tcProperty = "Name", DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.AllCells)}
    End Function

End Class

''' <summary>
''' One row of the server's task list (GlobalInstances.Tasks).
''' </summary>
Public Class TaskForGrid
    Implements __taskforgrid

    Public Property Id As Integer Implements __taskforgrid.__Id
    Public Property Name As String Implements __taskforgrid.__Name
    Public Property Type As String Implements __taskforgrid.__Type
    Public Property Source As String Implements __taskforgrid.__Source
    Public Property SourceType As String Implements __taskforgrid.__SourceType
    Public Property Created_Date As Date Implements __taskforgrid.__Created_Date

    Public Shared Function GetColumns() As DataGridViewColumn()
        Return {DocumentForGrid.NewColumn("colId", "Id", "Id", True),
                DocumentForGrid.NewColumn("colName", "Name", "Name", True),
                DocumentForGrid.NewColumn("colType", "Type", "Type", True),
                DocumentForGrid.NewColumn("colSourceType", "SourceType", "Source", True),
                DocumentForGrid.NewColumn("colSource", "Source", "Path", True),
                DocumentForGrid.NewColumn("colCreated", "Created_Date", "Created", True)}
    End Function

End Class
