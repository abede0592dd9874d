Imports System.IO
Imports NPOI.XSSF.UserModel
Imports NPOI.XWPF.UserModel
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Reflection.Reflection.Telvanor.Logs
Imports Xunit

Public Class KernelTests
    Private Class TestLogger
        Implements __logger
        Public ReadOnly Messages As New List(Of String)
        Public Sub __CreateBugreport(Optional tcException As String = "") Implements __logger.__CreateBugreport
        End Sub
        Public Sub __Write(tcMessage As String, toMessageType As Object) Implements __logger.__Write
            Messages.Add(tcMessage)
        End Sub
    End Class

    Private Class TestDocument
        Implements __document
        Public Property __Access As String Implements __document.__Access
        Public Property __Comment As String Implements __document.__Comment
        Public Property __Confidence As Single Implements __document.__Confidence
        Public Property __Content As Byte() Implements __document.__Content
        Public Property __Created_Date As Date Implements __document.__Created_Date
        Public Property __Edited_Date As Date Implements __document.__Edited_Date
        Public ReadOnly Property __Fk_Blocker As Integer Implements __document.__Fk_Blocker
        Public Property __Fk_Category As Integer Implements __document.__Fk_Category
        Public Property __Fk_Status As Integer Implements __document.__Fk_Status
        Public Property __Group_id As String Implements __document.__Group_id
        Public ReadOnly Property __IsDirty As Boolean Implements __document.__IsDirty
        Public ReadOnly Property __Locked As Boolean Implements __document.__Locked
        Public Property __Name As String Implements __document.__Name
        Public Property __Ocr_Data As String Implements __document.__Ocr_Data
        Public Property __Ocr_Languages As String Implements __document.__Ocr_Languages
        Public ReadOnly Property __Pk_id As Integer Implements __document.__Pk_id
        Public Property __Source As String Implements __document.__Source
        Public Property __Type As String Implements __document.__Type
    End Class

    Private Shared ReadOnly IniPath As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Configurator).Assembly.CodeBase).LocalPath), "settings.ini")

    ''' <summary>
    ''' Loads the role's settings on the UI thread, where the licence check answers; its refusal
    ''' sets StopApp.
    ''' </summary>
    Private Shared Function Load(tcRole As String) As Configurator
        Global.Telvanor.Kernel.App.AppTypeName = tcRole
        GlobalInstances.StopApp = False
        Dim loConfigurator As Configurator = Nothing
        FormsPump.OnUiThread(Sub()
                                 loConfigurator = New Configurator(False)
                                 FormsPump.Until(Function() GlobalInstances.StopApp, 30000)
                                 FormsPump.StopTimers(loConfigurator)
                             End Sub)
        Return loConfigurator
    End Function

    <Theory>
    <InlineData("Server", "General,Database,Directories,Mail")>
    <InlineData("WebServer", "General,Database,Network,Tools")>
    <InlineData("Client", "General,Database")>
    <InlineData("Screenshot", "General,Directories")>
    Public Sub Configurator_SavesAndLoadsEachRole_ConnectionStringEncrypted(tcRole As String, tcSections As String)
        File.WriteAllLines(IniPath, tcSections.Split(","c).Select(Function(s) "[" & s & "]"))
        Global.Telvanor.Kernel.App.AppTypeName = tcRole
        Dim lcInput = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim loSaved As New Configurator(True) With {
            .ConnectionString = If(tcRole = "Screenshot", Nothing, "Server=127.0.0.1;User Id=telvanor;Password=secret;Database=telvanor"),
            .Language = Global.Telvanor.Languages.Languages.German, .InputDirectory = lcInput, .OutputDirectory = lcInput & "out",
            .EmailAddress = "a@b.c", .EmailPassword = "mailsecret", .SmtpServer = "smtp", .SmtpPort = "25", .ImapServer = "imap", .ImapPort = "143",
            .IP = "127.0.0.1", .Port = "8080", .LibreOffice = "/usr/bin/soffice", .ImageMagick = "/usr/bin/convert"}
        loSaved.Save()
        Dim lcIni = File.ReadAllText(IniPath)
        Assert.DoesNotContain("secret", lcIni)

        Dim loLoaded = Load(tcRole)
        Assert.Equal(Global.Telvanor.Languages.Languages.German, loLoaded.Language)
        If tcRole = "Screenshot" Then
            Assert.Equal(lcInput, loLoaded.InputDirectory)
            Return
        End If
        Assert.StartsWith(loSaved.ConnectionString, loLoaded.ConnectionString)
        ' Saving what was loaded and loading again gives the same string (no growing suffix).
        loLoaded.Save()
        Assert.Equal(loLoaded.ConnectionString, Load(tcRole).ConnectionString)
        If tcRole = "Server" Then
            Assert.Equal("mailsecret", loLoaded.EmailPassword)
            Assert.Equal("143", loLoaded.ImapPort)
            Assert.True(Directory.Exists(lcInput) And Directory.Exists(lcInput & "out"))
        ElseIf tcRole = "WebServer" Then
            Assert.Equal("8080", loLoaded.Port)
            Assert.Equal("/usr/bin/convert", loLoaded.ImageMagick)
        End If
    End Sub

    <Fact>
    Public Sub Configurator_LicenceRefused_StopsApp()
        File.WriteAllLines(IniPath, {"[General]", "Language=English", "[Directories]", "InputDirectory="})
        Load("Screenshot")
        Assert.True(GlobalInstances.StopApp)
        Assert.Equal(Global.Telvanor.Security.LicenseType.None, GlobalInstances.LicenseType)
    End Sub

    ' Lines as ConditionEditor writes them (tab-separated; the first line is the root operand):
    ' ("Invoice" AND NOT "Draft") OR a five-digit number.
    Private Shared ReadOnly InvoiceCondition As String = String.Join(vbCrLf,
        "0" & vbTab & "0" & vbTab & "None" & vbTab & "False" & vbTab & "False" & vbTab & "0",
        "1" & vbTab & "0" & vbTab & "Character" & vbTab & "Equal" & vbTab & "Invoice",
        "2" & vbTab & "0" & vbTab & "Text" & vbTab & "NotEquals" & vbTab & "Draft",
        "3" & vbTab & "2" & vbTab & "Or" & vbTab & "True" & vbTab & "True" & vbTab & "0",
        "4" & vbTab & "3" & vbTab & "Text" & vbTab & "RegExp" & vbTab & "\d{5}") & vbCrLf

    <Theory>
    <InlineData("Invoice no. 12", True)>
    <InlineData("Invoice Draft", False)>
    <InlineData("Contract 54321", True)>
    <InlineData("Contract", False)>
    Public Sub Validator_EvaluatesConditionLines(tcText As String, tlExpected As Boolean)
        Assert.Equal(tlExpected, Validator.IsValid(tcText, InvoiceCondition))
    End Sub

    <Fact>
    Public Sub Validator_EmptyConditionOrOperatorFirst_IsFalse()
        Assert.False(Validator.IsValid("Invoice", ""))
        Assert.False(Validator.IsValid("Invoice", "root" & vbCrLf & "1" & vbTab & "0" & vbTab & "Or" & vbTab & "True" & vbTab & "True" & vbTab & "0" & vbCrLf))
    End Sub

    <Theory>
    <InlineData("1 OR 0 AND 0", True)>
    <InlineData("(1 OR 0) AND 0", False)>
    <InlineData("(0 AND 1)OR (1)", True)>
    <InlineData("((1))", True)>
    Public Sub LogicalParser_AndBindsTighterThanOr(tcPattern As String, tlExpected As Boolean)
        Dim loLex As New Global.Telvanor.LogicalParser.LexAnalyzer()
        loLex.Parse(tcPattern)
        Dim loExpression = New Global.Telvanor.LogicalParser.LLAnalyzer(Of Global.Telvanor.LogicalParser.Element)(loLex, New Global.Telvanor.LogicalParser.Finder).Analyze()
        Assert.Equal(tlExpected, loExpression.TestValidity(New Global.Telvanor.LogicalParser.Element))
    End Sub

    <Theory>
    <InlineData("(1 AND 0")>
    <InlineData("1 0")>
    <InlineData("1 AND")>
    <InlineData("1 AND 2")>
    Public Sub LogicalParser_MalformedPattern_Throws(tcPattern As String)
        Dim loLex As New Global.Telvanor.LogicalParser.LexAnalyzer()
        loLex.Parse(tcPattern)
        Assert.Throws(Of FormatException)(Function() New Global.Telvanor.LogicalParser.LLAnalyzer(Of Global.Telvanor.LogicalParser.Element)(loLex, New Global.Telvanor.LogicalParser.Finder).Analyze().TestValidity(Nothing))
    End Sub

    <Theory>
    <InlineData("scan.PDF", FileType.Pdf)>
    <InlineData("a/b/photo.Jpeg", FileType.Bitmap)>
    <InlineData("book.xlsx", FileType.Office)>
    <InlineData("pack.tar", FileType.Archive)>
    <InlineData("notes.txt", FileType.Unknown)>
    Public Sub FileTypeChecker_TypeByExtension(tcFile As String, tnExpected As FileType)
        GlobalInstances.Logger = New TestLogger()
        Assert.Equal(tnExpected, FileTypeChecker.GetFileType(tcFile))
        Assert.Equal(tnExpected <> FileType.Unknown, FileTypeChecker.CanProceedFile(tcFile))
    End Sub

    <Fact>
    Public Sub FileExecutor_OfficeText_FromDocxAndXlsx()
        Dim laDocx, laXlsx As Byte()
        Using loStream As New MemoryStream()
            Dim loDoc As New XWPFDocument()
            loDoc.CreateParagraph().CreateRun().SetText("Docx paragraph text")
            loDoc.Write(loStream)
            laDocx = loStream.ToArray()
        End Using
        Using loStream As New MemoryStream()
            Dim loBook As New XSSFWorkbook()
            Dim loSheet = loBook.CreateSheet("S")
            loSheet.CreateRow(0).CreateCell(0).SetCellValue("Header")
            loSheet.CreateRow(1).CreateCell(0).SetCellValue("Xlsx cell text")
            loBook.Write(loStream)
            laXlsx = loStream.ToArray()
        End Using
        Dim loExecutor As New FileExecutor()
        Dim loDocx = loExecutor.ExecuteOfficeFile(New TestDocument With {.__Type = "DOCX", .__Content = laDocx})
        Assert.Contains("Docx paragraph text", loDocx.Data)
        Assert.Equal(100, loDocx.Confidence)
        Assert.Matches("(?s)Header.*Xlsx cell text", loExecutor.ExecuteOfficeFile(New TestDocument With {.__Type = "XLSX", .__Content = laXlsx}).Data)
    End Sub

    <Fact>
    Public Sub FileExecutor_RecognizeScreenshot_CutAt512ForDemoLicence()
        Dim lcLine = "The quick brown fox jumps over the lazy dog"
        Dim lcResult, lcCut As String
        Using loBitmap As New Bitmap(700, 360)
            Using g = Graphics.FromImage(loBitmap), loFont As New Font(FontFamily.GenericSansSerif, 14)
                g.Clear(Color.White)
                For i = 0 To 13
                    g.DrawString(lcLine, loFont, Brushes.Black, 5, 5 + i * 25)
                Next
            End Using
            Dim loExecutor As New FileExecutor()
            GlobalInstances.LicenseType = Global.Telvanor.Security.LicenseType.Free
            lcResult = loExecutor.RecognizeScreenshot(loBitmap, "eng")
            GlobalInstances.LicenseType = Global.Telvanor.Security.LicenseType.Demo
            lcCut = loExecutor.RecognizeScreenshot(loBitmap, "eng")
        End Using
        Assert.Contains("quick brown fox", lcResult)
        Assert.True(lcResult.Length > 512)
        Assert.Equal(lcResult.Substring(0, 512) & AnyEnding.Points & MainCaptions.SavedSymbols, lcCut)
    End Sub
End Class
