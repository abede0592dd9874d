' Edits a tree of logical-operand boxes and condition boxes, laid out one per row in column 0 of a
' table layout, where each box records its parent's Index in ParentIndex and is indented by
' padding relative to that parent. Boxes ask the editor to add children or delete themselves
' through their events, and the editor keeps the grid, the two tracking lists and the row styles
' in step. GetCondition writes the boxes in row order, one line each, and LoadCondition rebuilds
' the tree from that text. Deleting a box also removes its whole subtree, which is found by
' matching ParentIndex values.
Imports System.Convert
Imports Telvanor.Kernel
Imports System.Linq
Imports Telvanor.Extensions
Imports System.Drawing

Public Class ConditionEditor : Inherits TelvanorControl

    ''' <summary>
    ''' Every Conditionbox now in the grid. IsValid, ScanSubConditions and the parent lookup in
    ''' LoadCondition all read this list, so each box must be added and removed here together with
    ''' the grid.
    ''' </summary>
    Private conditionBoxList As New List(Of Conditionbox)
    ''' <summary>
    ''' Counter shared by both box kinds, so each added box gets a distinct Index. It is incremented
    ''' before use, so the first added box gets 1.
    ''' </summary>
    Private oIndex As Integer = 0
    Private logicalOperandList As New List(Of Logicalbox)

    Public Event Changed()

#Region " controls programmatically "

    ''' <summary>
    ''' Pair each call with EndUpdate so the table's layout pass, suspended here, runs again.
    ''' </summary>
    Public Overrides Sub BeginUpdate()

        Me.tblContainer.SuspendLayout()

    End Sub

    Public Overrides Sub EndUpdate()

        Me.tblContainer.ResumeLayout()

    End Sub

#End Region


    ''' <summary>
    ''' Reads the table top to bottom, so a parent's line always comes before its children's lines.
    ''' Each box's ToString is followed by CRLF, and LoadCondition splits the text back on that
    ''' pair.
    ''' </summary>
    Public Function GetCondition() As String

        Dim lcReturn As String = String.Empty

        For i = 0 To tblContainer.RowStyles.Count - 1

            Dim loControl = tblContainer.GetControlFromPosition(0, i)

            ' The check uses exact types, so the empty filler row, which returns Nothing, and any
            ' other control are skipped.
            If loControl IsNot Nothing AndAlso (loControl.GetType Is GetType(Logicalbox) Or loControl.GetType Is GetType(Conditionbox)) Then
                lcReturn = (lcReturn & loControl.ToString & vbCrLf)
            End If

        Next

        Return lcReturn

    End Function


    ''' <summary>
    ''' Stops at the first invalid box, checking conditions before operands. With both lists empty
    ''' the result is True.
    ''' </summary>
    Public Function IsValid() As Boolean

        For Each loControl In conditionBoxList

            If Not loControl.IsValid() Then

                Return False

            End If

        Next

        For Each loControl In logicalOperandList

            If Not loControl.IsValid() Then

                Return False

            End If

        Next

        Return True

    End Function


#Region " programmatic sql condition loading "

    ''' <summary>
    ''' Clears the editor and creates a fixed root operand box. Each later line then becomes a child
    ''' of the box whose Index equals the line's second tab-separated field. No Changed event is
    ''' raised while loading.
    ''' </summary>
    Public Sub LoadCondition(ByVal tcCondition As String)

        Me.tblContainer.SuspendLayout()

        '      //fill whole editor
        '      //cleanup
        CleanupContainer()

        ' CleanupContainer leaves exactly one row style, so this is 0 and the root box goes in row
        ' 0.
        Dim lnLastrow As Integer = (tblContainer.RowStyles.Count - 1)

        tblContainer.RowStyles.Add(New RowStyle(SizeType.Percent, 100))

        '      //add first logicaloperand box
        Dim loLogical As New Logicalbox
        loLogical.Name = loLogical.Name & Me.oIndex.ToString
        ' The root box can't be deleted or have its operand changed. Its only handler is for
        ' adding conditions.
        loLogical.Operand = Telvanor.Kernel.LogicalOperands.None
        loLogical.CanDelete = False
        loLogical.CanChangeOperand = False

        AddHandler loLogical.AddConditionRequested, AddressOf AddNewCondition
        logicalOperandList.Add(loLogical)

        tblContainer.Controls.Add(loLogical, 0, lnLastrow)
        tblContainer.RowStyles(lnLastrow).SizeType = SizeType.AutoSize

        If Not String.IsNullOrEmpty(tcCondition) Then

            ' Element 0 is the line GetCondition writes for the row-0 box, which was already
            ' rebuilt above. That is why the loop starts at 1.
            Dim laConditions = tcCondition.Split(Chr(13))

            For i = 1 To laConditions.Count - 1

                ' Removes the LF left over from each CRLF pair before the line is tested for blank
                ' and split on tabs.
                laConditions(i) = laConditions(i).Trim(Chr(10))

                If Not String.IsNullOrWhiteSpace(laConditions(i)) Then

                    Dim laParts As String() = Split(laConditions(i), vbTab)

                    ' A line with six fields is read as an operand whose parent is a condition.
                    ' Any other line is read as a condition whose parent is an operand. Field 1
                    ' must parse as an integer, and if no box matches it, the first box in the
                    ' list is used as the parent.
                    If laParts.Count = 6 Then
                        Dim lnConditionIndex As Integer = 0
                        For lnRow As Integer = 0 To Me.conditionBoxList.Count - 1
                            If Me.conditionBoxList(lnRow).Index = CType(laParts(1), Integer) Then
                                lnConditionIndex = lnRow
                                Exit For
                            End If
                        Next

                        ' Passing False appends the box at the next free row instead of shifting
                        ' rows. The new box is last in its list, so it is fetched from the end to
                        ' be filled.
                        AddNewLogicalOperand(conditionBoxList(lnConditionIndex), False)
                        Dim loOperand = logicalOperandList(logicalOperandList.Count - 1)
                        loOperand.FillFromString(laParts)
                    Else
                        Dim lnOperandIndex As Integer = 0
                        For lnRow As Integer = 0 To Me.logicalOperandList.Count - 1
                            If Me.logicalOperandList(lnRow).Index = CType(laParts(1), Integer) Then
                                lnOperandIndex = lnRow
                                Exit For
                            End If
                        Next

                        AddNewCondition(logicalOperandList(lnOperandIndex), False)
                        Dim loCondition = conditionBoxList(conditionBoxList.Count - 1)
                        loCondition.FillFromstring(laParts)

                    End If

                End If

            Next

        End If

        Me.tblContainer.ResumeLayout()

    End Sub

#End Region


    ''' <summary>
    ''' toControl is the parent box, used late-bound for its Index, Padding and row. The tlInserting
    ''' default of True is what a box's AddConditionRequested event gets. Loading passes False.
    ''' </summary>
    Private Sub AddNewCondition(ByVal toControl As Object, Optional ByVal tlInserting As Boolean = True)

        ' A new box goes below its parent; a loaded one is appended below the rows loaded so far,
        ' since a parent's earlier children already fill the rows under it.
        Dim lnLastRow As Integer = If(tlInserting, tblContainer.GetRow(toControl) + 1, tblContainer.Controls.Count)

        ' Each box sits in its own AutoSize row, so the row styles stay one ahead of the boxes,
        ' the extra one being the percent filler row at the bottom.
        tblContainer.RowStyles.Insert(lnLastRow, New RowStyle(SizeType.AutoSize))

        Dim loCondition As New Conditionbox
        loCondition.Type = DataType.Character
        loCondition.Condition = Condition.Equal
        loCondition.Value = ""
        loCondition.ParentIndex = toControl.Index

        oIndex += 1
        loCondition.Index = Me.oIndex

        loCondition.Name = loCondition.Name & Me.oIndex.ToString
        ' A condition is indented 20 pixels past its parent operand. For example, the root is at 0
        ' and its condition at 20.
        loCondition.Padding = New Padding((toControl.Padding.Left + 20), 0, 0, 0)


        loCondition.Dock = DockStyle.Fill
        AddHandler loCondition.AddLogicalOperandRequested, AddressOf AddNewLogicalOperand
        AddHandler loCondition.DeleteConditionRequested, AddressOf DeleteCondition

        AddHandler loCondition.Changed, AddressOf RaiseChanged
        conditionBoxList.Add(loCondition)

        ' Every control at or below the target row moves down one row before the new box takes
        ' that row.
        If tlInserting Then

            For Each loControl As Control In tblContainer.Controls

                If tblContainer.GetRow(loControl) >= lnLastRow Then
                    tblContainer.SetRow(loControl, tblContainer.GetRow(loControl) + 1)
                End If

            Next

        End If

        tblContainer.Controls.Add(loCondition, 0, lnLastRow)

        ' Only a user insert focuses the new box and raises Changed. Loading stays silent.
        If tlInserting Then
            loCondition.Activate()
            RaiseEvent Changed()
        End If

    End Sub

    ''' <summary>
    ''' Same scheme as AddNewCondition, but it creates an operand as a child of a condition.
    ''' </summary>
    Private Sub AddNewLogicalOperand(ByVal toControl As Object, Optional ByVal tlInserting As Boolean = True)

        ' When loading, Controls.Count is the next free row because each box takes one row. For
        ' example, with the root and one condition loaded it is 2.
        Dim lnLastRow As Integer = If(tlInserting, tblContainer.GetRow(toControl) + 1, tblContainer.Controls.Count)

        tblContainer.RowStyles.Insert(lnLastRow, New RowStyle(SizeType.AutoSize))

        Dim loLogical As New Logicalbox
        loLogical.Operand = Telvanor.Kernel.LogicalOperands.None
        loLogical.ParentIndex = toControl.Index

        oIndex += 1
        loLogical.Index = Me.oIndex

        loLogical.Name = loLogical.Name & Me.oIndex.ToString
        ' The minus 20 puts the operand back at the indent of the operand above its parent
        ' condition. For example, a condition at 20 gives an operand at 0.
        loLogical.Padding = New Padding((toControl.Padding.Left - 20), 0, 0, 0)

        loLogical.Dock = DockStyle.Fill
        AddHandler loLogical.AddConditionRequested, AddressOf AddNewCondition
        AddHandler loLogical.DeleteLogicalOperandRequested, AddressOf DeleteLogicalOperand

        AddHandler loLogical.Changed, AddressOf RaiseChanged

        Me.logicalOperandList.Add(loLogical)

        If tlInserting Then

            For Each loControl As Control In tblContainer.Controls

                If tblContainer.GetRow(loControl) >= lnLastRow Then

                    tblContainer.SetRow(loControl, tblContainer.GetRow(loControl) + 1)

                End If

            Next

        End If

        tblContainer.Controls.Add(loLogical, 0, lnLastRow)

        If tlInserting Then
            RaiseEvent Changed()
        End If

    End Sub

    Private Sub RaiseChanged()

        RaiseEvent Changed()

    End Sub

    ''' <summary>
    ''' Detaches the editor's handlers before disposing each box, then resets the grid to a single
    ''' percent row.
    ''' </summary>
    Private Sub CleanupContainer()

        For Each loCondition In conditionBoxList
            RemoveHandler loCondition.AddLogicalOperandRequested, AddressOf AddNewLogicalOperand
            RemoveHandler loCondition.DeleteConditionRequested, AddressOf DeleteCondition

            RemoveHandler loCondition.Changed, AddressOf RaiseChanged
            loCondition.Dispose()
        Next
        conditionBoxList.Clear()

        For Each loLogical In logicalOperandList
            RemoveHandler loLogical.AddConditionRequested, AddressOf AddNewCondition
            RemoveHandler loLogical.DeleteLogicalOperandRequested, AddressOf DeleteLogicalOperand

            RemoveHandler loLogical.Changed, AddressOf RaiseChanged
            loLogical.Dispose()
        Next
        logicalOperandList.Clear()

        tblContainer.Controls.Clear()
        tblContainer.RowStyles.Clear()
        tblContainer.RowStyles.Add(New RowStyle(SizeType.Percent, 100))

    End Sub

#Region " condition logic "

    ''' <summary>
    ''' The descendants go first, then the box itself is removed from the grid and the list and
    ''' disposed.
    ''' </summary>
    Private Sub DeleteCondition(ByVal toControl As Object)

        Dim loList = ScanSubConditions(toControl)
        If loList.Count > 0 Then

            RemoveControls(loList)

        End If

        tblContainer.Controls.Remove(toControl)
        conditionBoxList.Remove(toControl)
        toControl.Dispose()
        RaiseEvent Changed()
    End Sub

    Private Sub DeleteLogicalOperand(ByVal toControl As Object)

        Dim loList = ScanSubConditions(toControl)
        If loList.Count > 0 Then

            RemoveControls(loList)

        End If


        tblContainer.Controls.Remove(toControl)
        logicalOperandList.Remove(toControl)
        toControl.Dispose()
        RaiseEvent Changed()

    End Sub

    ''' <summary>
    ''' Depth-first search for every box whose ParentIndex equals this box's Index, recursing into
    ''' each match. At each level operands are added before conditions. Each Index is distinct, so a
    ''' box is reached only through its own parent.
    ''' </summary>
    Private Function ScanSubConditions(ByVal toControl As Object) As List(Of Object)

        Dim loReturn As New List(Of Object)

        'first add all SubLogicalOperands to the list
        For Each loOperand In logicalOperandList
            If loOperand.ParentIndex = toControl.Index Then
                loReturn.Add(loOperand)
                loReturn.AddRange(ScanSubConditions(loOperand))
            End If
        Next

        'now add all corresponding Conditions
        For Each loCondition In conditionBoxList
            If loCondition.ParentIndex = toControl.Index Then
                loReturn.Add(loCondition)
                loReturn.AddRange(ScanSubConditions(loCondition))
            End If
        Next

        Return loReturn

    End Function

    ''' <summary>
    ''' This empties the passed list as it removes each box from the grid and from its tracking
    ''' list, and disposes it.
    ''' </summary>
    Private Sub RemoveControls(ByVal toList As List(Of Object))

        While (toList.Count > 0)

            tblContainer.Controls.Remove(toList(0))

            ' Exact type checks decide which tracking list the box is removed from.
            If toList(0).GetType() Is GetType(Logicalbox) Then
                logicalOperandList.Remove(toList(0))
            End If

            If toList(0).GetType() Is GetType(Conditionbox) Then
                conditionBoxList.Remove(toList(0))
            End If

            toList(0).Dispose()
            toList.RemoveAt(0)

        End While

    End Sub

#End Region

End Class
