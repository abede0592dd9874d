Public Structure Margins
    Public Left, Top, Right, Bottom As Integer
End Structure
