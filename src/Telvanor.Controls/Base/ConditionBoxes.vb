Imports Krypton.Toolkit
Imports Telvanor.Kernel

''' <summary>
''' One condition row of the ConditionEditor: data type, comparison and value. ToString writes
''' the row as one line of the condition format (tab-separated: index, parent index, type,
''' condition, value) that ConditionEditor.LoadCondition and the Validator read.
''' </summary>
Public Class Conditionbox
    Inherits TelvanorControl

    Public Event AddLogicalOperandRequested(toControl As Object, tlInserting As Boolean)
    Public Event DeleteConditionRequested(toControl As Object)

    Public Property Index As Integer
    Public Property ParentIndex As Integer

    Private WithEvents cmbType As New KryptonComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 80, .Dock = DockStyle.Left}
    Private WithEvents cmbCondition As New KryptonComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 90, .Dock = DockStyle.Left}
    Private WithEvents txtValue As New KryptonTextBox With {.Dock = DockStyle.Fill}
    Private WithEvents btnAddOperand As New KryptonButton With {.Text = "+", .Width = 26, .Dock = DockStyle.Right}
    Private WithEvents btnDelete As New KryptonButton With {.Text = "x", .Width = 26, .Dock = DockStyle.Right}

    Public Sub New()
        For Each lnType As DataType In [Enum].GetValues(GetType(DataType)).Cast(Of DataType).Distinct()
            cmbType.Items.Add(lnType)
        Next
        For Each lnCondition As Kernel.Condition In [Enum].GetValues(GetType(Kernel.Condition)).Cast(Of Kernel.Condition).Distinct()
            cmbCondition.Items.Add(lnCondition)
        Next
        Me.Controls.AddRange({txtValue, btnAddOperand, btnDelete, cmbCondition, cmbType})
        Me.Height = 27
        Me.MinimumSize = New Size(200, 27)
    End Sub

    Public Property Type As DataType
        Get
            Return If(cmbType.SelectedItem Is Nothing, DataType.Text, CType(cmbType.SelectedItem, DataType))
        End Get
        Set(value As DataType)
            cmbType.SelectedItem = value
        End Set
    End Property

    Public Property Condition As Kernel.Condition
        Get
            Return If(cmbCondition.SelectedItem Is Nothing, Kernel.Condition.Equal, CType(cmbCondition.SelectedItem, Kernel.Condition))
        End Get
        Set(value As Kernel.Condition)
            cmbCondition.SelectedItem = value
        End Set
    End Property

    Public Property Value As String
        Get
            Return txtValue.Text
        End Get
        Set(value As String)
            txtValue.Text = value
        End Set
    End Property

    Public Sub Activate()
        txtValue.Select()
    End Sub

    Public Function IsValid() As Boolean
        Return Not String.IsNullOrEmpty(Value)
    End Function

    Public Sub FillFromString(taParts As String())
        Index = CInt(taParts(0))
        Type = CType([Enum].Parse(GetType(DataType), taParts(2)), DataType)
        Condition = CType([Enum].Parse(GetType(Kernel.Condition), taParts(3)), Kernel.Condition)
        Value = taParts(4)
    End Sub

    Public Overrides Function ToString() As String
        Return String.Join(vbTab, Index, ParentIndex, Type, Condition, Value)
    End Function

    Private Sub Control_Changed(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged, cmbCondition.SelectedIndexChanged, txtValue.TextChanged
        IsDirty = True
        OnChanged()
    End Sub

    Private Sub btnAddOperand_Click(sender As Object, e As EventArgs) Handles btnAddOperand.Click
        RaiseEvent AddLogicalOperandRequested(Me, True)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteConditionRequested(Me)
    End Sub

End Class

''' <summary>
''' One operand row (And/Or) of the ConditionEditor. ToString writes the six-field line
''' (index, parent index, operand, can delete, can change operand, indent) of the condition
''' format.
''' </summary>
Public Class Logicalbox
    Inherits TelvanorControl

    Public Event AddConditionRequested(toControl As Object, tlInserting As Boolean)
    Public Event DeleteLogicalOperandRequested(toControl As Object)

    Public Property Index As Integer
    Public Property ParentIndex As Integer

    Private WithEvents cmbOperand As New KryptonComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 80, .Dock = DockStyle.Left}
    Private WithEvents btnAddCondition As New KryptonButton With {.Text = "+", .Width = 26, .Dock = DockStyle.Left}
    Private WithEvents btnDelete As New KryptonButton With {.Text = "x", .Width = 26, .Dock = DockStyle.Left}

    Public Sub New()
        cmbOperand.Items.AddRange({LogicalOperands.And, LogicalOperands.Or})
        Me.Controls.AddRange({btnDelete, btnAddCondition, cmbOperand})
        Me.Height = 27
        Me.MinimumSize = New Size(140, 27)
    End Sub

    Public Property Operand As LogicalOperands
        Get
            Return If(cmbOperand.SelectedItem Is Nothing, LogicalOperands.None, CType(cmbOperand.SelectedItem, LogicalOperands))
        End Get
        Set(value As LogicalOperands)
            cmbOperand.SelectedItem = If(value = LogicalOperands.None, Nothing, CObj(value))
        End Set
    End Property

    Private llCanDelete As Boolean = True
    Private llCanChangeOperand As Boolean = True

    Public Property CanDelete As Boolean
        Get
            Return llCanDelete
        End Get
        Set(value As Boolean)
            llCanDelete = value
            btnDelete.Visible = value
        End Set
    End Property

    Public Property CanChangeOperand As Boolean
        Get
            Return llCanChangeOperand
        End Get
        Set(value As Boolean)
            llCanChangeOperand = value
            cmbOperand.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' The root row has no operand; an added row needs And or Or.
    ''' </summary>
    Public Function IsValid() As Boolean
        Return Not CanChangeOperand OrElse Operand <> LogicalOperands.None
    End Function

    Public Sub FillFromString(taParts As String())
        Index = CInt(taParts(0))
        Operand = CType([Enum].Parse(GetType(LogicalOperands), taParts(2)), LogicalOperands)
        CanDelete = CBool(taParts(3))
        CanChangeOperand = CBool(taParts(4))
    End Sub

    Public Overrides Function ToString() As String
        Return String.Join(vbTab, Index, ParentIndex, Operand, CanDelete, CanChangeOperand, Padding.Left)
    End Function

    Private Sub cmbOperand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOperand.SelectedIndexChanged
        IsDirty = True
        OnChanged()
    End Sub

    Private Sub btnAddCondition_Click(sender As Object, e As EventArgs) Handles btnAddCondition.Click
        RaiseEvent AddConditionRequested(Me, True)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteLogicalOperandRequested(Me)
    End Sub

End Class
