''' <summary>
''' Computes a 32-bit FNV-1a hash over the string's UTF-16 code units, returning the unchanged
''' starting value for Nothing.
''' </summary>
Friend NotInheritable Class Utils

    Friend Shared Function GetDeterministicHashCode(ByVal str As String) As UInteger
        Dim num As UInteger = 2166136261UI

        If (str IsNot Nothing) Then

            For i As Integer = 0 To str.Length - 1
                num = CUInt(((CULng(AscW(str(i))) Xor num) * 16777619UL) And &HFFFFFFFFUL)
            Next

        End If

        Return num

    End Function

End Class
