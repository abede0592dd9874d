' A user control that lists log entries in a grid, filtered by user, a date range and three
' severity toggles (info, debug, critical). Init fills the user list according to the application
' type, sets a default range on its first call, loads the grid and only then sets mIsLoaded. Every
' reload passes through LoadData, which queries Logs.GetByFilter, binds the result and reapplies
' the layout. Menu items forward to the toolbar buttons, so filter changes all arrive through one
' handler. Clicking a row shows its Details text below the grid.
Imports System.ComponentModel
Imports Telvanor.BusinessObjects
Imports Telvanor.Kernel
Imports Telvanor.Languages

Public Class LogViewer
#Region "Members"
	''' <summary>
	''' Gates the user and severity handlers so the combo binding and selection done inside Init do
	''' not trigger extra loads; it is set only at the end of Init.
	''' </summary>
	Private mIsLoaded As Boolean = False
	Private mDateFrom As DateTime
	Private mDateTo As DateTime
#End Region

#Region "Events"
	Public Event Changed As LogViewer.ChangedEventHandler
	Public Delegate Sub ChangedEventHandler()
#End Region

#Region "Helper"
	''' <summary>
	''' Copies the button states to the matching menu items, so the menu always mirrors the toolbar
	''' before the reload.
	''' </summary>
	Private Sub mnuStatus_Click(sender As Object, e As EventArgs) Handles btnDebug.CheckedChanged, btnCritical.CheckedChanged, btnInfo.CheckedChanged
		If mIsLoaded Then
			itmInfo.Checked = btnInfo.Checked
			itmDebug.Checked = btnDebug.Checked
			itmCritical.Checked = btnCritical.Checked
			LoadData()
		End If
	End Sub

	Private Sub SetLayout()
		Dim rowBackColor As Color = GlobalInstances.KryptonManager.GlobalPalette.GetBackColor1(Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet, Krypton.Toolkit.PaletteState.Normal)
		Dim rowForeColor As Color = GlobalInstances.KryptonManager.GlobalPalette.GetContentShortTextColor1(Krypton.Toolkit.PaletteContentStyle.GridDataCellSheet, Krypton.Toolkit.PaletteState.Normal)
		grdItems.AlternatingRowsDefaultCellStyle.BackColor = rowBackColor
		grdItems.AlternatingRowsDefaultCellStyle.ForeColor = rowForeColor

		' Columns are rebuilt and their headers translated on every call; LoadData,
		' BindingContextChanged and Resize all call this method.
		GridHelper.CreateColumns(grdItems, BusinessObjects.Log.GetColumns())

		For Each c As DataGridViewColumn In grdItems.Columns
			c.HeaderText = New Languages.Translator().GetCaption(c.HeaderText, GlobalInstances.Language)
		Next
	End Sub

	Private Sub LoadData()
		' When the range ends today, the end moves to the current time so that entries written
		' since the last load appear, e.g. an end of 14:00 becomes 15:30 when refreshed at 15:30.
		If (mDateTo.Day = Now.Day And mDateTo.Month = Now.Month And mDateTo.Year = Now.Year) Then
			mDateTo = Now
		End If

		btnDateSpan.Text = mDateFrom.ToShortDateString() & " <-> " & mDateFrom.ToShortTimeString() & " bis " & mDateTo.ToShortDateString() & " <-> " &
			mDateTo.ToShortTimeString

		' Clears the details box to the default text until a row is selected again.
		txtMessage.Text = "Alle"

		' Get the data
		Dim logEntries As New BusinessObjects.Logs
		Dim uName As String
		' Key -1 is the "Alle" entry added in Init; any other entry passes its display name as the
		' user filter.
		If cmbUsers.ComboBox.SelectedItem.key = -1 Then
			uName = "Alle"
		Else
			uName = cmbUsers.ComboBox.SelectedItem.value
		End If
		logEntries.GetByFilter(uName, mDateFrom, mDateTo, btnInfo.Checked, btnDebug.Checked, btnCritical.Checked)

		' Create internal view
		grdItems.DataSource = logEntries.Items

		SetLayout()
	End Sub

	Private Sub ShowDataDetails()
		If grdItems.SelectedRows.Count > 0 Then
			' Shows the Details cell of the first selected row.
			txtMessage.Text = grdItems.SelectedRows(0).Cells("Details").Value
		End If
	End Sub
#End Region

#Region "Eventhandler"
	Private Sub DateSpan_Click(sender As Object, e As EventArgs) Handles btnDateSpan.Click
		' The dialog opens with the current range, which changes and reloads only when the dialog
		' returns OK.
		Using dfp As New frmDateRange
			dfp.Init(mDateFrom, mDateTo)

			If dfp.ShowDialog = Windows.Forms.DialogResult.OK Then
				mDateFrom = dfp.DateFrom
				mDateTo = dfp.DateTo
				LoadData()
			End If
		End Using
	End Sub

	Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
		LoadData()
	End Sub

	Private Sub cmbUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUsers.SelectedIndexChanged
		If mIsLoaded Then
			LoadData()
		End If
	End Sub

	Private Sub grdItems_BindingContextChanged(sender As Object, e As EventArgs) Handles grdItems.BindingContextChanged
		SetLayout()
	End Sub


	Private Sub grdItems_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellClick
		ShowDataDetails()
	End Sub

	Private Sub grdItems_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdItems.ColumnHeaderMouseClick
		' Get Sorting order
		Dim sDirection As ListSortDirection
		' Direction follows the column's current glyph; None or Descending both give Descending.
		If grdItems.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = Windows.Forms.SortOrder.Ascending Then
			sDirection = ListSortDirection.Ascending
		Else
			sDirection = ListSortDirection.Descending
		End If

		' Sort
		grdItems.Sort(grdItems.Columns(e.ColumnIndex), sDirection)
	End Sub

	Private Sub grdItems_Resize(sender As Object, e As EventArgs) Handles grdItems.Resize
		SetLayout()
	End Sub

	''' <summary>
	''' The menu items click their buttons, so the CheckedChanged handler does all the filtering
	''' work.
	''' </summary>
	Private Sub itmCritical_Click(sender As Object, e As EventArgs) Handles itmCritical.Click
		btnCritical.PerformClick()
	End Sub

	Private Sub itmDebug_Click(sender As Object, e As EventArgs) Handles itmDebug.Click
		btnDebug.PerformClick()
	End Sub

	Private Sub itmInfo_Click(sender As Object, e As EventArgs) Handles itmInfo.Click
		btnInfo.PerformClick()
	End Sub

	Private Sub txtMessage_Invalidated(sender As Object, e As InvalidateEventArgs) Handles txtMessage.Invalidated
		' Reapplies the palette background each time the box is invalidated.
		Dim txtColor As Color = GlobalInstances.KryptonManager.GlobalPalette.GetBackColor1(Krypton.Toolkit.PaletteBackStyle.ContextMenuItemImageColumn, Krypton.Toolkit.PaletteState.Normal)
		txtMessage.StateCommon.Back.Color1 = txtColor
	End Sub
#End Region

#Region "Interface"
	Public Sub Init()
		' Load Data
		Dim items = New Dictionary(Of String, String)
		' Administrator and browser builds list "Alle" (-1), "System-Logs" (0) and every user; the
		' user client lists only the current user's first match.
		If (App.GetAppType = AppType.ADministrator) Or (App.GetAppType = AppType.TelvanorBrowser) Then
			items.Add(-1, "Alle")
			items.Add(0, "System-Logs")
			Dim allUsers As New Users
			allUsers.GetAll()
			For Each u As User In allUsers.Items
				items.Add(u.Pk_id, u.Name)
			Next
		End If
		If App.GetAppType = AppType.UserClient Then
			Dim u As New Users
			u.GetByName(GlobalInstances.User)
			items.Add(u.Items(0).Pk_id, u.Items(0).Name)
		End If

		' On the first call only, display and value members are set and the default range becomes
		' midnight today to now; later calls rebind the list and keep the chosen range.
		If (cmbUsers.ComboBox.DataSource Is Nothing) Then
			' Init the list
			cmbUsers.ComboBox.DisplayMember = "value"
			cmbUsers.ComboBox.ValueMember = "key"
			cmbUsers.ComboBox.DataSource = New BindingSource(items, Nothing)

			mDateFrom = Now
			' Subtracting each time part gives midnight, e.g. 14:37:12.250 becomes 00:00:00.000 on
			' the same day.
			mDateFrom = mDateFrom.AddHours(-mDateFrom.Hour)
			mDateFrom = mDateFrom.AddMinutes(-mDateFrom.Minute)
			mDateFrom = mDateFrom.AddSeconds(-mDateFrom.Second)
			mDateFrom = mDateFrom.AddMilliseconds(-mDateFrom.Millisecond)
			mDateTo = Now
		Else
			cmbUsers.ComboBox.DataSource = New BindingSource(items, Nothing)

		End If
		cmbUsers.SelectedIndex = 0

		' On the first call, the index change above did not reload because mIsLoaded was still
		' False, so the load happens here.
		LoadData()

		IsDirty = False
		mIsLoaded = True
	End Sub
#End Region
End Class
