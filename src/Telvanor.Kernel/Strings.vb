' String holders the files call and nothing defined (plain values: file, section and key names,
' separators, short English messages and caption keys).
Imports Telvanor.ObjectFactory

Namespace a
    Friend Class t
        Friend Shared ReadOnly Property co As String = "SRV"
        Friend Shared ReadOnly Property cp As String = "WEB"
        Friend Shared ReadOnly Property cq As String = "SCR"
        Friend Shared ReadOnly Property cr As String = TELVANOR_ASSEMBLY.ASSEMBLY_FORMS
        Friend Shared ReadOnly Property ct As String = "file://"
        Friend Shared ReadOnly Property cu As String = ""
        Friend Shared ReadOnly Property cv As String = "\"
        Friend Shared ReadOnly Property cw As String = "/"
        Friend Shared ReadOnly Property cx As String = "settings.ini"
        Friend Shared ReadOnly Property cy As String = "General"
        Friend Shared ReadOnly Property cz As String = "Language"
        Friend Shared ReadOnly Property da As String = CLASSES_FORMS.CLASS_MYSQL_SERVER_WIZARD_FORM
        Friend Shared ReadOnly Property db As String = "Database"
        Friend Shared ReadOnly Property dc As String = "ConnectionString"
        Friend Shared ReadOnly Property dd As String = "Server="
        Friend Shared ReadOnly Property de As String = ";User Id="
        Friend Shared ReadOnly Property df As String = ";Password="
        Friend Shared ReadOnly Property dg As String = ";Database=telvanor"
        Friend Shared ReadOnly Property dh As String = "Directories"
        Friend Shared ReadOnly Property di As String = "InputDirectory"
        Friend Shared ReadOnly Property dj As String = "OutputDirectory"
        Friend Shared ReadOnly Property dk As String = "Mail"
        Friend Shared ReadOnly Property dl As String = "EmailAddress"
        Friend Shared ReadOnly Property dm As String = "EmailPassword"
        Friend Shared ReadOnly Property dn As String = "SmtpServer"
        Friend Shared ReadOnly Property dp As String = "SmtpPort"
        Friend Shared ReadOnly Property dq As String = "ImapServer"
        Friend Shared ReadOnly Property dr As String = "ImapPort"
        Friend Shared ReadOnly Property ds As String = CLASSES_FORMS.CLASS_MYSQL_WEB_SERVER_WIZARD_FORM
        Friend Shared ReadOnly Property dt As String = "Network"
        Friend Shared ReadOnly Property du As String = "IP"
        Friend Shared ReadOnly Property dv As String = "Port"
        Friend Shared ReadOnly Property dw As String = "Tools"
        Friend Shared ReadOnly Property dx As String = "LibreOffice"
        Friend Shared ReadOnly Property dy As String = "ImageMagick"
        Friend Shared ReadOnly Property dz As String = CLASSES_FORMS.CLASS_MYSQL_CLIENT_WIZARD_FORM
        Friend Shared ReadOnly Property ea As String = "Palette"
        Friend Shared ReadOnly Property eb As String = "PaletteCustomName"
        Friend Shared ReadOnly Property ec As String = ";SslMode=None"
        Friend Shared ReadOnly Property ed As String = "The settings file is damaged. Delete it and run the setup again?"
        Friend Shared ReadOnly Property ee As String = "Error"
        Friend Shared ReadOnly Property ef As String = "No valid licence was found. The application will close."
        Friend Shared ReadOnly Property eg As String = "The licence of %1 could not be checked for too long. The application will close."
        Friend Shared ReadOnly Property eh As String = "%1"
        Friend Shared ReadOnly Property ei As String = "it-IT"
        Friend Shared ReadOnly Property ej As String = "pt-PT"
        Friend Shared ReadOnly Property ek As String = "es-ES"
        Friend Shared ReadOnly Property el As String = "ro-RO"
        Friend Shared ReadOnly Property em As String = "Software\Telvanor\Twain"
        Friend Shared ReadOnly Property en As String = "SourceName"
        Friend Shared ReadOnly Property eo As String = "ita"
        Friend Shared ReadOnly Property ep As String = "eng"
        Friend Shared ReadOnly Property eq As String = "por"
        Friend Shared ReadOnly Property er As String = "spa"
        Friend Shared ReadOnly Property es As String = "ron"
        Friend Shared ReadOnly Property et As String = "fra"
    End Class
End Namespace

Public Class Constants
    Public Const ObjectBusinessModel As String = TELVANOR_ASSEMBLY.ASSEMBLY_BUSINESS_OBJECTS
    Public Const ObjectCategories As String = CLASSES_BUSINESS_OBJECTS.CLASS_CATEGORIES
    Public Const ObjectDocuments As String = CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENTS
    Public Const ObjectRules As String = CLASSES_BUSINESS_OBJECTS.CLASS_RULES
    Public Const ObjectTasks As String = CLASSES_BUSINESS_OBJECTS.CLASS_TASKS
    Public Const SourceFileMonitor As String = MainCaptions.LocalFile
    Public Const SourceHotFolder As String = "HotFolder"
    Public Const SourceMailMonitor As String = MainCaptions.MailFile
    Public Const AllUsers As String = ""
    Public Const Point As String = "."
    Public Const Unknown As String = ""
    Public Const ExceptionStackTrace As String = vbCrLf
    Public Const SpecialCharInjectedBeforeNumberOfOutFile As String = " ("
    Public Const SpecialCharInjectedAfterNumberOfOutFile As String = ")."
    Public Const MessageFileSentToExecute As String = "File sent to recognition: "
    Public Const UnknownFileType As String = "Unknown file type: "
    Public Const AssigningOfDefaultCategory As String = "Category assigned by condition: "
    Public Const SavingToDbInfo As String = "File "
    Public Const SavingToDbStartToDb As String = " saved to the database."
    Public Const FileDeletingDebug1 As String = "File "
    Public Const FileDeletingDebug2 As String = " deleted."
    Public Const FileSavedToFolder As String = " saved to the output folder."
    Public Const FileSentToMail As String = " sent by mail."
    Public Const MessageStartSessionDebug As String = "Sending mail."
    Public Const SubjectForEmail As String = ": rule "
    Public Const ForEmail As String = ""
End Class

Public Class MainCaptions
    Public Const LocalFile As String = "File"
    Public Const MailFile As String = "Mail"
    Public Const File As String = "File "
    Public Const File2 As String = "File "
    Public Const HasBeenDeleted As String = " has been deleted."
    Public Const AttachedFile As String = "Attached file "
    Public Const Unlocked As String = " could not be deleted: "
    Public Const FormatIsNotSupported As String = ": format is not supported."
    Public Const FormatIsNotSupported2 As String = "Format is not supported: "
    Public Const FileRecognizedAsArchive As String = "File recognized as archive."
    Public Const FileRecognizedAsBitmap As String = "File recognized as image."
    Public Const FileRecognizedAsPDF As String = "File recognized as PDF."
    Public Const FileRecognizedAsOffice As String = "File recognized as Office document."
    Public Const FileTypeIsNotDefined As String = "File type is not defined."
    Public Const SavedSymbols As String = " (only the first 512 characters are saved)"
End Class

Public Class OcrLanguage
    Public Const Language As String = "<"
    Public Const LanguageResultBegin As String = ">" & vbCrLf
    Public Const LanguageResultEnd As String = vbCrLf & "</"
    Public Const LanguageResultPlain As String = "<text>" & vbCrLf
    Public Const LanguageResultExcel As String = "<excel>" & vbCrLf
End Class

Public Class AnyEnding
    Public Const Points As String = "..."
End Class

Public Class FileMasks
    Public Const AllFiles As String = "*"
End Class

Public Class FileFormats
    Public Const Bmp As String = ".bmp"
    Public Const Jpg As String = ".jpg"
    Public Const Jpeg As String = ".jpeg"
    Public Const Png As String = ".png"
    Public Const Gif As String = ".gif"
    Public Const Tiff As String = ".tiff"
End Class

Public Class AppInfo
    Public Shared ReadOnly Property TesseractDatafilesPath As String = "/usr/share/tesseract-ocr/5/tessdata"
End Class
