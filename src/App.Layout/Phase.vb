Public Enum Phase
    Start
    Middle
    Late
    ''' <summary>
    ''' Brackets let the reserved word End serve as a member name.
    ''' </summary>
    [End]
End Enum
