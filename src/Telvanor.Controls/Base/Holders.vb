Imports Telvanor.ObjectFactory

' String holders: plain values that their callers need (file and section names, separators,
' ids, short English messages and caption keys that the translator looks up).

Public Class Captions
    Public Shared ReadOnly Property Empty As String = ""
    Public Shared ReadOnly Property InitialSearchHint As String = "Search..."
    Public Shared ReadOnly Property NoCategorySelected As String = "No category selected"
    ' Source prefixes of Document.__Source ("prefix|path") as the Kernel writes them, and their
    ' labels.
    Public Shared ReadOnly Property OCRIDCARD As String = Kernel.Constants.SourceFileMonitor
    Public Shared ReadOnly Property MRZONE As String = Kernel.Constants.SourceHotFolder
    Public Shared ReadOnly Property OCRNODOCH As String = Kernel.Constants.SourceMailMonitor
    Public Shared ReadOnly Property OCRIDCARDRU As String = "File"
    Public Shared ReadOnly Property OCRMRZONERU As String = "Hot folder"
    Public Shared ReadOnly Property OCRACTIVATE As String = "Mail"
    Public Shared ReadOnly Property CommaWithSpace As String = ", "
    Public Shared ReadOnly Property STNEW As String = "New"
    Public Shared ReadOnly Property Information As String = "Information"
    Public Shared ReadOnly Property DocumentIsOpenempByOtherUser As String = "The document is open by another user."
    Public Shared ReadOnly Property UserIsUnableToReleaseDocument As String = "The document could not be released."
    Public Shared ReadOnly Property DOTCHAR As String = "."
    Public Shared ReadOnly Property DOTDOC As String = ".DOC"
    Public Shared ReadOnly Property DOTXLS As String = ".XLS"
    Public Shared ReadOnly Property WINWORD As String = "WINWORD"
    Public Shared ReadOnly Property WINEXCEL As String = "EXCEL"
    Public Shared ReadOnly Property DoNotTrackRevisions As String = "/q"
    Public Shared ReadOnly Property DoNotTrackRevisionsForExcel As String = "/e"
    Public Shared ReadOnly Property FileWritten As String = "File written: "
    Public Shared ReadOnly Property FilesAppended As String = "Files exported: "
    Public Shared ReadOnly Property DocumentNotUpdatedBecauseOfSig As String = "The document is signed, changes are not saved."
    Public Shared ReadOnly Property ApplicationCantBeStarted As String = "The application can't be started."
    Public Shared ReadOnly Property CheckWhetherApplicationIsAssociated As String = "Check whether an application is associated with this file type."
    Public Shared ReadOnly Property ErrorOnStartApplication As String = "Error on starting the application."
    Public Shared ReadOnly Property DocumentChanged As String = "Document changed."
    Public Shared ReadOnly Property DocumentNotChanged As String = "Document not changed."
    Public Shared ReadOnly Property SupportedFiles As String = "Supported files"
    Public Shared ReadOnly Property DirSep As String = "*"
    Public Shared ReadOnly Property NewLine As String = ";"
    Public Shared ReadOnly Property FilterSeparator As String = "|"
    Public Shared ReadOnly Property ScanningWizardFormFullName As String = CLASSES_FORMS.CLASS_SCANNING_WIZARD_FORM
    Public Shared ReadOnly Property ScanningWizardFormDllName As String = TELVANOR_ASSEMBLY.ASSEMBLY_FORMS
    Public Shared ReadOnly Property AreYouSureDeleteDocument As String = "Do you want to delete the document?"
    Public Shared ReadOnly Property AreYouSureSignDocument As String = "Do you want to sign the document?"
    Public Shared ReadOnly Property DocumentId As String = "DocumentId"
    Public Shared ReadOnly Property GroupId As String = "GroupId"
    Public Shared ReadOnly Property DocumentNotSigqnedYet As String = "The document is not signed yet."
    Public Shared ReadOnly Property SigDotPKCS7 As String = ".p7s"
    Public Shared ReadOnly Property NoSignatureForUser As String = "No signature is set for this user."
    Public Shared ReadOnly Property DocumentAlreadySigned As String = "The document is already signed."
    Public Shared ReadOnly Property DocumentCouldNotBeSigned As String = "The document could not be signed."
End Class

Public Class StringTable
    Public Shared ReadOnly Property AnyId As String = "0"
    Public Shared ReadOnly Property AnyCategoryCaption As String = "Any category"
    Public Shared ReadOnly Property AnySourceCaption As String = "Any source"
    Public Shared ReadOnly Property CompanySourceCaption As String = "Company"
    Public Shared ReadOnly Property CompanySourceId As String = "1"
    Public Shared ReadOnly Property LocalArchiveCaption As String = "Local archive"
    Public Shared ReadOnly Property LocalArchiveId As String = "2"
    Public Shared ReadOnly Property OnlyFileCaption As String = "File"
    Public Shared ReadOnly Property OnlyFileId As String = "3"
    Public Shared ReadOnly Property AnyExtensionCaption As String = "Any extension"
    Public Shared ReadOnly Property AnyExtensionId As String = ""
    Public Shared ReadOnly Property ExtensionDll As String = "DLL"
    Public Shared ReadOnly Property ExtensionHtm As String = "HTM"
    Public Shared ReadOnly Property ExtensionPdf As String = "PDF"
    Public Shared ReadOnly Property ExtensionJpg As String = "JPG"
    Public Shared ReadOnly Property DefaultPaletteCaption As String = "Default"
    Public Shared ReadOnly Property ThemePrefix As String = "_"
    ' Language ids are Tesseract language codes.
    Public Shared ReadOnly Property ItalianCaption As String = "Italiano"
    Public Shared ReadOnly Property ItalianId As String = "ita"
    Public Shared ReadOnly Property EnglishCaption As String = "English"
    Public Shared ReadOnly Property EnglishId As String = "eng"
    Public Shared ReadOnly Property SpanishCaption As String = "Español"
    Public Shared ReadOnly Property SpanishId As String = "spa"
    Public Shared ReadOnly Property FrenchCaption As String = "Français"
    Public Shared ReadOnly Property FrenchId As String = "fra"
    Public Shared ReadOnly Property PolishCaption As String = "Polski"
    Public Shared ReadOnly Property PolishId As String = "pol"
    Public Shared ReadOnly Property GermanCaption As String = "Deutsch"
    Public Shared ReadOnly Property GermanId As String = "deu"
End Class

Public Class Labels
    Public Shared ReadOnly Property IPAddressInvalidFormatMsg As String = "^((25[0-5]|2[0-4]\d|1?\d?\d)\.){3}(25[0-5]|2[0-4]\d|1?\d?\d)$"
    Public Shared ReadOnly Property IPEmptyMsg As String = "The IP address is required."
    Public Shared ReadOnly Property PortEmpty As String = "The port is required."
    Public Shared ReadOnly Property ErrorTitle As String = "Error"
End Class

Public Class StringId
    Public Shared ReadOnly Property Information As String = "Information"
    Public Shared ReadOnly Property NoPermissions As String = "You have no permission for this item."
    Public Shared ReadOnly Property Validate As String = "Validation"
    Public Shared ReadOnly Property ValueIsRequired As String = "The name is required."
End Class

Public Class TextId
    Public Shared ReadOnly Property NewStatus As String = "New status"
    Public Shared ReadOnly Property NonEmptyName As String = "The name is required."
End Class

Public Class Dic
    Public Shared ReadOnly Property Error_ As String = "Error"
    Public Shared ReadOnly Property Valuetextbox_IsValid_The_value_is_required As String = "The value is required."
End Class

Public Class IconResource
    Public Shared ReadOnly Property Warning As String = "Warning"
End Class

Public Class Strings
    Public Shared ReadOnly Property Validation As String = "Validation"
    Public Shared ReadOnly Property Validation_EmptyValue As String = "The name is required."
End Class

Public Class A4Settings
    ' "No signature" in the signer list (DocumentsEditor reads Captions.OCRIDCARD as no
    ' signature) and "any status" in the status list.
    Public Shared ReadOnly Property StringDefaultSign As String = Captions.OCRIDCARD
    Public Shared ReadOnly Property StringDefaultStatus As String = "0"
End Class

Public Class Constants
    ' Access of a new status: empty means every user.
    Public Shared ReadOnly Property AllUsers As String = ""
End Class

Public Class LibImages
    Public Shared ReadOnly Property spKeyUser As Image
        Get
            Return My.Resources.spKeyUser
        End Get
    End Property
    Public Shared ReadOnly Property spUser As Image
        Get
            Return My.Resources.spUser
        End Get
    End Property
End Class

Friend Class a
    Friend Class s
        Public Const adb As String = "TableLayoutPanel1"
        Public Const adc As String = "TableLayoutPanel2"
        Public Const aiv As String = "TableLayoutPanel3"
        Public Const aep As String = "TableLayoutPanel1.BackgroundImage"
        Public Const aio As String = "TableLayoutPanel2.BackgroundImage"
        Public Const aiu As String = "TableLayoutPanel3.BackgroundImage"
        Public Const aiw As String = "PictureBox1.Image"
        Public Const aix As String = "PictureBox1"
        Public Const aiy As String = "Label2"
        Public Const ajn As String = "Label5"
        Public Const ama As String = "Label4"
        Public Const aip As String = "Label1"
        Public Const alu As String = "Label3"
        Public Const act As String = "Name"
        Public Const aki As String = "Password"
        Public Const akj As String = "Output folder"
        Public Const atj As String = "E-mail"
        Public Const ati As String = "User"
        Public Const ahz As String = "Tahoma"
        Public Const aes As String = "txtPassword"
        Public Const atk As String = "txtOutputFolder"
        Public Const aqu As String = "txtEmail"
        Public Const alw As String = "txtName"
        Public Const atl As String = "UserEditor"
        Public Const ame As String = "The user name is required."
        Public Const atm As String = "The password is required."
        Public Const atn As String = "A user with this name already exists."
        Public Const afn As String = "Validation"
    End Class
End Class

Partial Class RoleEditor
    Private Const msgNewRole As String = "New role"
    Private Const msgRemove As String = "Do you want to delete the user?"
    Private Const msgOneAdministratorRequired As String = "At least one administrator is required."
    Private Const msgRoleNameRequired As String = "The role name is required."
    Private Const lblWarning As String = "Warning"
    ' Name of the users grid's key column (User.GetColumns).
    Private Const c_KeyField As String = "Pk_id"
    Private Const c_CommaLeft As String = ","
    Private Const c_emptystring As String = ""
End Class

Partial Class RuleEditor
    Private Const kName As String = "New rule"
    Private Const kEmpty As String = ""
    ' Role nodes of TelvanorComboboxUsers are named "Role_" and the role id.
    Private Const kDefaultUserGroupId As String = "Role_"
End Class

Namespace Global.Telvanor.Kernel
    Public Class SysPath
        Public Const CachePathName As String = "TelvanorCache"
        Public Const CacheSearchPattern As String = "*.*"
        Public Const ResourcesPath As String = "Resources"
    End Class

    Public Class SysPaths
        Public Shared ReadOnly Property Instance As New SysPaths

        ''' <summary>
        ''' A folder next to the program, ending with a separator.
        ''' </summary>
        Public Function GetPath(tcName As String) As String
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, tcName) & IO.Path.DirectorySeparatorChar
        End Function
    End Class
End Namespace
