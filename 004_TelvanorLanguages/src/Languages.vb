''' <summary>
''' Members are numbered 0 to 5 in listed order, so reordering changes values.
''' </summary>
Public Enum Languages
Russian
English
German
Belorussian
Ukranian
Spanish
End Enum
