Imports Krypton.Toolkit
Imports System.Windows.Forms

''' <summary> Хелпер для работы с KryptonDataGridView </summary>
Public Class GridHelper

    ''' <summary> Процедура создания колонок для грида </summary>
    ''' <param name="toGrid">
    ''' 	<para>Тип: <see cref="Krypton.Toolkit.KryptonDataGridView">KryptonDataGridView</see></para>
    ''' 	<para>Грид, в который надо добавить колонки</para>
    ''' </param>
    ''' <param name="toColumns">
    ''' 	<para>Тип: <see cref="System.Windows.Forms.DataGridViewColumn">DataGridViewColumn</see>()</para>
    ''' 	<para>Массив объектов <see cref="System.Windows.Forms.DataGridViewColumn">DataGridViewColumn</see>
    ''' (колонки), которые необходимо добавить в грид</para>
    ''' </param>
#Region "Processing of the grid Columns"
    ''' <summary>
    ''' Clears existing columns first. An empty array therefore leaves the grid with no columns at
    ''' all.
    ''' </summary>
    Public Shared Sub CreateColumns(toGrid As KryptonDataGridView, toColumns As DataGridViewColumn())

        toGrid.Columns.Clear()
        toGrid.Columns.AddRange(toColumns)

        If toGrid.Columns.Count < 1 Then Exit Sub

        ' The built width is saved in Tag before auto-size is reset, so any Tag the caller set on
        ' a column is overwritten.
        For Each t As DataGridViewColumn In toGrid.Columns
            t.Tag = t.Width
            t.DividerWidth = 0
        Next

        ' Resetting AutoSizeMode lets the grid recompute widths. Writing the saved Tag back keeps
        ' each column at the width it was built with.
        For Each t As DataGridViewColumn In toGrid.Columns
            t.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            t.Width = CType(t.Tag, Integer)
        Next

    End Sub

#End Region

End Class
