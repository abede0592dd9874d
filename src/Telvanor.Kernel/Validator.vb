' Decides whether a document's OCR text satisfies a stored condition. IsValid reads the condition
' as lines of tab-separated fields and evaluates each element line against the text at once
' through GetElementResult. It groups element results by number between operator lines and
' rebuilds the condition as 1s and 0s joined by AND, parentheses and the stored operators.
' LexAnalyzer and LLAnalyzer from Telvanor.LogicalParser then parse and evaluate that string.
' Blank conditions, conditions without a first element group and parser failures all yield False.
Imports System.Text.RegularExpressions
Imports Telvanor.LogicalParser
Imports Telvanor.Types

Public Class Validator

    ''' <summary>
    ''' An operator line, numbered so that it sits between the element group before it and the one
    ''' after it.
    ''' </summary>
    Private Class Logical

        Public Number As Integer

        Public Operand As LogicalOperands

    End Class

    ''' <summary>
    ''' An element line's precomputed result and the number of the group it belongs to.
    ''' </summary>
    Private Class simple

        Public Number As Integer

        Public Truth As Boolean

    End Class

    ''' <summary>
    ''' Fields 2, 3 and 4 hold the data type, the comparison and the value, and only Text data is
    ''' compared. Equals and NotEquals test for a substring, not the whole text, and any other type
    ''' or comparison yields False. Enum.Parse throws on an unknown name, and this runs outside
    ''' IsValid's Try.
    ''' </summary>
    Private Shared Function GetElementResult(tcText As String, laData As String()) As Boolean
        Dim lnType As DataType = [Enum].Parse(GetType(DataType), laData(2))
        Dim lnCondition As Condition = [Enum].Parse(GetType(Condition), laData(3))
        Dim lcValue As String = laData(4)

        If lnType = DataType.Text Then
            Select Case lnCondition
                Case Condition.Equals
                    Return tcText.Contains(lcValue)
                Case Condition.NotEquals
                    Return Not tcText.Contains(lcValue)
                Case Condition.RegExp
                    Return Regex.Match(tcText, lcValue).Success
            End Select
        End If
        Return False
    End Function

    Public Shared Function IsValid(tcText As String,
                                   tcCondition As String) As Boolean

        If String.IsNullOrWhiteSpace(tcCondition) Then
            Return False
        End If

        Dim loSimples As New List(Of simple)
        Dim loLogicals As New List(Of Logical)
        Dim lnNumber As Integer = 1
        Dim lnMax As Integer
        Dim loAnalyzer As LexAnalyzer
        Dim lcPattern As String

        If Not String.IsNullOrEmpty(tcCondition) Then
            Dim laLines As String() = tcCondition.Split(vbCr)
            ' Index 0 of the split text is skipped, so the first line is never read as part of the
            ' condition; lines with six fields are operators and all others are elements.
            For i As Integer = 1 To laLines.Count - 1
                laLines(i) = laLines(i).Trim({CChar(vbLf)})
                If Not String.IsNullOrWhiteSpace(laLines(i)) Then
                    Dim laData As String() = Split(laLines(i), vbTab)
                    If laData.Count = 6 Then
                        ' An operator takes a number of its own and moves the counter past it, so
                        ' lines E, E, AND, E give the elements numbers 1, 1 and 3 and the operator
                        ' number 2.
                        lnNumber += 1
                        Dim loLog As New Logical
                        loLog.Operand = [Enum].Parse(GetType(LogicalOperands), laData(2))
                        loLog.Number = lnNumber
                        lnNumber += 1
                        loLogicals.Add(loLog)
                    Else
                        Dim loEl As New simple
                        loEl.Truth = GetElementResult(tcText, laData)
                        loEl.Number = lnNumber
                        loSimples.Add(loEl)
                    End If
                End If
            Next
        End If

        loAnalyzer = New LexAnalyzer()
        lcPattern = "("
        lnMax = lnNumber

        ' Continuing the example with results true, false, true, group 1 builds '(1 AND 0 AND '.
        ' Number 2 has no element, so the trailing ' AND ' is cut, ')' closes the group and 'AND
        ' (' is added. Group 3 gives '(1 AND 0)AND (1 AND ', which the end trim turns into '(1 AND
        ' 0)AND (1)'.
        For lnNumber = 1 To lnMax

            Dim llHasCondition As Boolean = False
            For Each loSim In loSimples
                If loSim.Number = lnNumber Then
                    llHasCondition = True
                    If loSim.Truth Then
                        lcPattern &= "1 AND "
                    Else
                        lcPattern &= "0 AND "
                    End If
                End If
            Next

            If Not llHasCondition Then
                If lcPattern = "(" Then
                    ' A missing group 1, including a condition with no element lines at all, makes
                    ' the whole condition False.
                    Return False
                Else
                    lcPattern = lcPattern.Substring(0, lcPattern.Length - 5) + ")"
                End If
            End If

            Dim llHasOperator As Boolean = False
            For Each loLog In loLogicals
                If loLog.Number = lnNumber Then
                    llHasOperator = True
                    Select Case loLog.Operand
                        Case LogicalOperands.And
                            lcPattern &= "AND "
                        Case LogicalOperands.Or
                            lcPattern &= "OR "
                    End Select
                End If
            Next

            If llHasOperator Then
                lcPattern &= "("
            End If
        Next

        If lcPattern.EndsWith("AND ") Then
            lcPattern = lcPattern.Substring(0, lcPattern.Length - 5) + ")"
        End If

        ' A trailing '(' remains only when the last line is an operator with nothing after it.
        If lcPattern.EndsWith("(") Then
            lcPattern = lcPattern.Substring(0, lcPattern.Length - 1)
        End If

        ' Parse and evaluation errors are logged as Critical and count as no match.
        Try
            loAnalyzer.Parse(lcPattern)
            Return New LLAnalyzer(Of Element)(loAnalyzer, New Finder).Analyze().
                        TestValidity(New Element)
        Catch ex As Exception
            GlobalInstances.Logger.__Write("Validator, IsValid: " & ex.Message & Constants.ExceptionStackTrace & ex.StackTrace, MessageType.Critical)
            Return False
        End Try

    End Function

    Public Sub New()
    End Sub

End Class
