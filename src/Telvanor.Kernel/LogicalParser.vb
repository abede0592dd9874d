Imports System.Text.RegularExpressions

''' <summary>
''' Parses and evaluates the logical patterns Validator builds: terms (1 true, 0 false, as the
''' Finder reads them), AND, OR and parentheses; AND binds tighter than OR.
''' </summary>
Namespace Global.Telvanor.LogicalParser
    Public Class Element
    End Class

    Public Class Finder
        Public Overridable Function Find(tcTerm As String, toElement As Object) As Boolean
            Select Case tcTerm
                Case "1" : Return True
                Case "0" : Return False
                Case Else : Throw New FormatException("Unknown term: " & tcTerm)
            End Select
        End Function
    End Class

    Public Class LexAnalyzer
        Public ReadOnly Tokens As New List(Of String)

        Public Sub Parse(tcText As String)
            Tokens.Clear()
            For Each loMatch As Match In Regex.Matches(tcText, "\(|\)|[^\s()]+")
                Tokens.Add(If(loMatch.Value.ToUpper() = "AND" OrElse loMatch.Value.ToUpper() = "OR", loMatch.Value.ToUpper(), loMatch.Value))
            Next
        End Sub
    End Class

    Public Class Expression(Of T)
        Private ReadOnly _test As Func(Of T, Boolean)

        Friend Sub New(toTest As Func(Of T, Boolean))
            _test = toTest
        End Sub

        Public Function TestValidity(toElement As T) As Boolean
            Return _test(toElement)
        End Function
    End Class

    Public Class LLAnalyzer(Of T)
        Private ReadOnly _tokens As List(Of String)
        Private ReadOnly _finder As Finder
        Private _position As Integer

        Public Sub New(toLexAnalyzer As LexAnalyzer, toFinder As Finder)
            _tokens = toLexAnalyzer.Tokens
            _finder = toFinder
        End Sub

        Public Function Analyze() As Expression(Of T)
            _position = 0
            Dim loResult = ParseOr()
            If _position <> _tokens.Count Then Throw New FormatException("Unexpected token: " & _tokens(_position))
            Return loResult
        End Function

        Private Function Peek() As String
            Return If(_position < _tokens.Count, _tokens(_position), Nothing)
        End Function

        Private Function ParseOr() As Expression(Of T)
            Dim loLeft = ParseAnd()
            While Peek() = "OR"
                _position += 1
                Dim loA = loLeft, loB = ParseAnd()
                loLeft = New Expression(Of T)(Function(e) loA.TestValidity(e) OrElse loB.TestValidity(e))
            End While
            Return loLeft
        End Function

        Private Function ParseAnd() As Expression(Of T)
            Dim loLeft = ParseTerm()
            While Peek() = "AND"
                _position += 1
                Dim loA = loLeft, loB = ParseTerm()
                loLeft = New Expression(Of T)(Function(e) loA.TestValidity(e) AndAlso loB.TestValidity(e))
            End While
            Return loLeft
        End Function

        Private Function ParseTerm() As Expression(Of T)
            Dim lcToken = Peek()
            If lcToken Is Nothing OrElse lcToken = ")" OrElse lcToken = "AND" OrElse lcToken = "OR" Then
                Throw New FormatException("Term expected at " & _position)
            End If
            _position += 1
            If lcToken = "(" Then
                Dim loInner = ParseOr()
                If Peek() <> ")" Then Throw New FormatException(") expected at " & _position)
                _position += 1
                Return loInner
            End If
            Dim loFinder = _finder
            Return New Expression(Of T)(Function(e) loFinder.Find(lcToken, e))
        End Function
    End Class
End Namespace
