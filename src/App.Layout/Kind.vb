Public Enum Kind
    Alpha
    Beta
    Gamma
    Delta
    Epsilon
    Zeta
    Eta
End Enum
