Public Enum AppType
    Server = 0
    Client = 1
    WebServer = 2
    Screenshot = 3
End Enum

Public Enum MessageType
    Info = 0
    Debug = 1
    Critical = 2
End Enum

Public Enum DataType
    [String]
End Enum

Public Enum LogicalOperands
    [And]
    [Or]
End Enum

Public Enum Condition
    Equals
    NotEquals
    RegExp
End Enum

Public Enum OperationResult
    Success = 0
    Failed = 1
End Enum

''' <summary>
''' Members number from 0 in declaration order, so an unset FileType is Bitmap, not Unknown.
''' </summary>
Public Enum FileType
    Bitmap
    Office
    Archive
    Pdf
    Unknown
End Enum
