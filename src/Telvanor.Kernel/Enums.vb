''' <summary>
''' Declares the kernel's enumerations, where many members are aliases that take another member's
''' value. For example, AppType.Viewer equals AppType.Client (1), so comparisons and Select Case
''' cannot tell aliases apart, and ToString may return either name.
''' </summary>
Public Enum AppType
    Server = 0
    Client = 1
    WebServer = 2
    Screenshot = 3
    Service = Server
    DM = Server
    Admin = Server
    ADministrator = Server
    TelvanorBrowser = Server
    Configuratore = Server
    DAT = Server
    Beta = Server
    TaskSolver = Client
    Avk = Client
    UserClient = Client
    Alpha = Client
    Viewer = Client
    DataExplorer = WebServer
    BETA4 = WebServer
    SnapScan = Screenshot
    Release = Screenshot
End Enum

Public Enum MessageType
    Info = 0
    Debug = 1
    Critical = 2
    Information = Info
    ''' <summary>
    ''' Error, Failure and Exception all equal Critical (2).
    ''' </summary>
    [Error] = Critical
    Failure = Critical
    Exception = Critical
End Enum

Public Enum DataType
    [String]
    Text
    Character = Text
End Enum

Public Enum LogicalOperands
    [And]
    [Or]
    None
End Enum

Public Enum Condition
    Equals
    ''' <summary>
    ''' Equal is the same value as Equals (0).
    ''' </summary>
    Equal = Equals
    NotEquals
    RegExp
End Enum

Public Enum OperationResult
    Success = 0
    Failed = 1
End Enum

Public Enum FileType
    Bitmap
    Office
    Archive
    Pdf
    Unknown
End Enum
