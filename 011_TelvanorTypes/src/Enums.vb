Public Enum MessageboxStyle
    Normal
    Information
    Info = Information
    Question
    Confirmation = Question
    Warning
    Alert = Warning
    [Error]
    FullError
    [Stop]
    Success
End Enum

Public Enum MessageboxButtonsStyle
    OK
    OkOnly = OK
    OkCancel
    YesNo
End Enum

Public Enum MessageboxDefaultButtonStyle
    Button1
End Enum

''' <summary>
''' Member names are sent to the translation service as language codes.
''' </summary>
Public Enum TranslatorLanguages
    ru
    en
    de
    be
    uk
    es
    fr
    it
    pt
    ro
End Enum

Public Enum PieChartColors
    Blue
    Green
    Red
    Gray
    White
    Desaturated
End Enum
