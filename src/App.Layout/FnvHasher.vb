Friend NotInheritable Class FnvHasher

    Friend Shared Function ComputeHash(line As String) As UInt32
        Dim hash As UInt32 = 2166136261UI
        ' Null returns the start value, same as an empty string.
        If line Is Nothing Then Return hash
        For i As Integer = 0 To line.Length - 1
            ' FNV-1a: xor each UTF-16 unit, then multiply.
            ' The product is taken modulo 2^32, as FNV requires, since VB checks overflow.
            hash = CUInt(((CUInt(AscW(line(i))) Xor hash) * 16777619UL) And &HFFFFFFFFUL)
        Next
        Return hash
    End Function

End Class
