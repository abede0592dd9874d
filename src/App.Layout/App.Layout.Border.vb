Public Enum Kind
    Alpha
    Beta
    Gamma
    Delta
    Epsilon
    Zeta
    Eta
End Enum

Public Enum Phase
    Start
    Middle
    Late
    ''' <summary>
    ''' Brackets let the reserved word End serve as a member name.
    ''' </summary>
    [End]
End Enum

Public Structure Margins
    Public Left, Top, Right, Bottom As Integer
End Structure
