''' <summary>
''' Members are numbered from 0 in listed order, so reordering changes values.
''' </summary>
Public Enum Languages
Russian
English
German
Belorussian
Ukranian
Spanish
French
Italian
Portuguese
Romanian
BrazilianPortuguese
End Enum
