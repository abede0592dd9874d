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
        Call New Configurator(True) With {.ConnectionString = "Server=127.0.0.1;Port=3306;Database=telvanor;User ID=telvanor;Password=telvanor"}.Save()
        Dim llStopApp As Boolean = GlobalInstances.StopApp
        Dim laFailed As New List(Of String)
        ' Their licence check refuses and shows a message box, which is closed here; the box's
        ' assembly (Telvanor.Forms) is not part of this test.
        Dim loHandler As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                                     If Not e.Exception.Message.Contains("Telvanor.Forms") Then laFailed.Add(e.Exception.ToString())
                                                                 End Sub
        Dim loCurrent As Form = Nothing
        Dim loCloser As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler loCloser.Tick, Sub()
                                      For Each loOther In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot loCurrent).ToList()
                                          loOther.Close()
                                      Next
                                  End Sub
        AddHandler Application.ThreadException, loHandler
        Try
            For Each loType In GetType(TelvanorControl).Assembly.GetTypes().Where(Function(t) t.IsPublic AndAlso Not t.IsAbstract AndAlso GetType(Control).IsAssignableFrom(t) AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing)
                Try
                    Dim loControl = CType(Activator.CreateInstance(loType), Control)
                    Dim loForm = TryCast(loControl, Form)
                    If loForm Is Nothing Then
                        loForm = New Form With {.Size = New Size(800, 600)}
                        loControl.Dock = DockStyle.Fill
                        loForm.Controls.Add(loControl)
                    End If
                    loCurrent = loForm
                    loForm.Show()
                    Application.DoEvents()
                    loForm.DialogResult = DialogResult.Cancel
                    loForm.Close()
                    loForm.Dispose()
                Catch ex As Exception
                    laFailed.Add(loType.Name & ": " & ex.ToString())
                End Try
            Next
        Finally
            RemoveHandler Application.ThreadException, loHandler
            loCloser.Dispose()
            GlobalInstances.StopApp = llStopApp
        End Try
        Assert.True(laFailed.Count = 0, String.Join(vbLf, laFailed))
    End Sub

    ''' <summary>
    ''' Lines written by the condition and operand boxes load back into the ConditionEditor
    ''' unchanged, and the Validator evaluates them: "invoice" OR a "contract &lt;number&gt;" match.
    ''' </summary>
    <Fact>
    Public Sub ConditionLinesRoundTripThroughEditorAndValidator()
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
    End Sub

End Class
