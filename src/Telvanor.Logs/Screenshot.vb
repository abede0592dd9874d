Imports Text

Public Class Screenshot

    Public Image As Bitmap
    Public StackTrace As String
    Public Time As DateTime

    ''' <summary>
    ''' Drops every line containing any of the three filter strings; each kept line gets the
    ''' separator appended, so the result ends with one.
    ''' </summary>
    Function GetFilteredStackTrace() As String
        Dim _Stack() As String = Split(StackTrace, StringTable.GetString08())
        Dim _Filtered As String = String.Empty

        For Each _s As String In _Stack
            If _s.Contains(StringTable.GetString67()) Or (_s.Contains(StringTable.GetString68()) Or _s.Contains(StringTable.GetString69())) Then
            Else
                _Filtered &= _s & StringTable.GetString08()
            End If
        Next

        Return _Filtered
    End Function

End Class
