Imports System.IO
Imports Xunit
Imports Telvanor.Controls
Imports Telvanor.Kernel

Public Class ControlsTests

    ''' <summary>
    ''' Every control and form of Telvanor.Controls, built by its own constructor, is shown on a
    ''' form and closed.
    ''' </summary>
    <Fact>
    Public Sub EveryScreenIsBuiltAndShown()
        ' The settings editors load the client's settings file, as in the program after start.
        Global.Telvanor.Kernel.App.AppTypeName = "Client"
        File.WriteAllLines(Path.Combine(Path.GetDirectoryName(New Uri(GetType(Configurator).Assembly.CodeBase).LocalPath), "settings.ini"), {"[General]", "[Database]"})
        Call New Configurator(True) With {.ConnectionString = TestDb.ConnectionString}.Save()
        Dim llStopApp As Boolean = GlobalInstances.StopApp
        Dim laFailed As New List(Of String)
        ' Their licence check refuses and shows a message box, which FormsPump closes. The screens'
        ' own timers (e.g. the server's task list) are stopped: their jobs belong to a role's start.
        Try
            FormsPump.OnUiThread(Sub()
                                     For Each loType In GetType(TelvanorControl).Assembly.GetTypes().Where(Function(t) t.IsPublic AndAlso Not t.IsAbstract AndAlso GetType(Control).IsAssignableFrom(t) AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing)
                                         Try
                                             Dim loControl = CType(Activator.CreateInstance(loType), Control)
                                             FormsPump.StopTimers(loControl)
                                             Dim loForm = TryCast(loControl, Form)
                                             If loForm Is Nothing Then
                                                 loForm = New Form With {.Size = New Size(800, 600)}
                                                 loControl.Dock = DockStyle.Fill
                                                 loForm.Controls.Add(loControl)
                                             End If
                                             loForm.Show()
                                             Application.DoEvents()
                                             loForm.DialogResult = DialogResult.Cancel
                                             loForm.Close()
                                             loForm.Dispose()
                                         Catch ex As Exception
                                             laFailed.Add(loType.Name & ": " & ex.ToString())
                                         End Try
                                     Next
                                 End Sub)
        Finally
            GlobalInstances.StopApp = llStopApp
        End Try
        laFailed.AddRange(FormsPump.Errors.Select(Function(e) e.ToString()))
        Assert.True(laFailed.Count = 0, String.Join(vbLf, laFailed))
    End Sub

    ''' <summary>
    ''' Lines written by the condition and operand boxes load back into the ConditionEditor
    ''' unchanged, and the Validator evaluates them: "invoice" OR a "contract &lt;number&gt;" match.
    ''' </summary>
    <Fact>
    Public Sub ConditionLinesRoundTripThroughEditorAndValidator()
        FormsPump.OnUiThread(Sub()
                                 Dim loRoot As New Logicalbox With {.CanDelete = False, .CanChangeOperand = False}
                                 Dim loFirst As New Conditionbox With {.Index = 1, .Type = DataType.Text, .Condition = Condition.Equal, .Value = "invoice"}
                                 Dim loOr As New Logicalbox With {.Index = 2, .ParentIndex = 1, .Operand = LogicalOperands.Or}
                                 Dim loSecond As New Conditionbox With {.Index = 3, .ParentIndex = 2, .Type = DataType.Text, .Condition = Condition.RegExp, .Value = "contract \d+"}
                                 Dim lcCondition As String = String.Join(vbCrLf, loRoot, loFirst, loOr, loSecond) & vbCrLf
                                 Using loEditor As New ConditionEditor
                                     loEditor.LoadCondition(lcCondition)
                                     Assert.Equal(lcCondition, loEditor.GetCondition())
                                     Assert.True(loEditor.IsValid())
                                 End Using
                                 Assert.True(Validator.IsValid("an invoice", lcCondition))
                                 Assert.True(Validator.IsValid("contract 42", lcCondition))
                                 Assert.False(Validator.IsValid("a letter", lcCondition))
                                 ' The root holds a second condition after the first one's subtree.
                                 Dim loThird As New Conditionbox With {.Index = 4, .ParentIndex = 0, .Type = DataType.Text, .Condition = Condition.Equal, .Value = "letter"}
                                 lcCondition &= loThird.ToString() & vbCrLf
                                 Using loEditor As New ConditionEditor
                                     loEditor.LoadCondition(lcCondition)
                                     Assert.Equal(lcCondition, loEditor.GetCondition())
                                 End Using
                             End Sub)
    End Sub

End Class
