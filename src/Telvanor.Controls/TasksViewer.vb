' Keeps a grid in step with GlobalInstances.Tasks. On each timer tick, the tasks are copied into a
' local list, the new count is reported through TasksListChanged, and the grid is rebound. Each
' rebind, binding-context change or grid resize runs TranslateControls. That method applies
' palette row colours, rebuilds the columns from TaskForGrid.GetColumns and translates the header
' captions. Clicking a column header sorts the grid by that column.
Imports Telvanor.Reflection
Imports Telvanor.BusinessObjects
Imports Telvanor.Languages
Imports Telvanor.Kernel

Public Class TasksViewer
    Inherits TelvanorControl

    ''' <summary>
    ''' This instance is the grid's DataSource, so Clear and Add in the tick handler change the
    ''' bound list directly.
    ''' </summary>
    Private mlstTasks As New SortableBindingList(Of TaskForGrid)(
                                                   New List(Of TaskForGrid))
    Public Event TasksListChanged(ByVal tnTasksCount As Integer)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub TranslateControls()
        'Текст колонок
        Dim loBackColor As Color = GlobalInstances.KryptonManager _
                                      .GlobalPalette.GetBackColor1(
                                            Krypton.Toolkit.PaletteBackStyle.GridBackgroundAlternate,
                                            Krypton.Toolkit.PaletteState.Normal)

        Dim loForeColor As Color = GlobalInstances.KryptonManager _
                                      .GlobalPalette.GetContentShortTextColor1(
                                            Krypton.Toolkit.PaletteContentStyle.GridDataCellSequence,
                                            Krypton.Toolkit.PaletteState.Normal)

        grdItems.AlternatingRowsDefaultCellStyle.BackColor = loBackColor
        grdItems.AlternatingRowsDefaultCellStyle.ForeColor = loForeColor

        GridHelper.CreateColumns(grdItems, TaskForGrid.GetColumns())

        For Each oCol As DataGridViewColumn In grdItems.Columns
            ' Each pass translates whatever header text the column holds at that moment.
            oCol.HeaderText = New Translator().GetCaption(oCol.HeaderText, GlobalInstances.Language)
        Next
    End Sub

    Private Sub RebindList()
        grdItems.DataSource = mlstTasks
        TranslateControls()
    End Sub

    Private Sub grdItems_BindingContextChanged(sender As Object, e As System.EventArgs) _
                                               Handles grdItems.BindingContextChanged
        TranslateControls()
    End Sub

    Private Sub grdItems_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
                                                Handles grdItems.ColumnHeaderMouseClick
        Dim lnSortOrder As System.ComponentModel.ListSortDirection
        ' An Ascending glyph maps to ascending order; None or Descending maps to descending. For
        ' example, clicking an unsorted column sorts it descending.
        If grdItems.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
            lnSortOrder = System.ComponentModel.ListSortDirection.Ascending
        Else
            lnSortOrder = System.ComponentModel.ListSortDirection.Descending
        End If

        grdItems.Sort(grdItems.Columns(e.ColumnIndex), lnSortOrder)
    End Sub

    Private Sub grdItems_Resize(sender As Object, e As System.EventArgs) _
                                Handles grdItems.Resize
        TranslateControls()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) _
                            Handles Timer1.Tick
        ' Only a change in count triggers a reload. If the counts are equal, the list is kept even
        ' when its items differ.
        If GlobalInstances.Tasks.Count <> mlstTasks.Count Then
            mlstTasks.Clear()

            For Each loTask As TaskForGrid In GlobalInstances.Tasks
                mlstTasks.Add(loTask)
            Next

            ' The event fires before rebinding and carries the new count.
            RaiseEvent TasksListChanged(mlstTasks.Count)
            RebindList()
        ElseIf grdItems.DataSource Is Nothing Then
            RebindList()
        End If
    End Sub

End Class
