Imports System.IO
Imports MimeKit
Imports MySqlConnector
Imports SharpCompress.Archives.Zip
Imports NPOI.XWPF.UserModel
Imports Telvanor.Kernel
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.Reflection.Reflection.Telvanor.Controls
Imports Xunit

''' <summary>
''' The Server role's processing through the program's classes: input folder, tasks timer and
''' MainForm's queue, extraction per file type, categories by condition, rules to a folder or mail.
''' </summary>
<Collection("Database")>
Public Class ServerTests
    Private ReadOnly mcDir As String = Path.Combine(Path.GetTempPath(), "telvanor-server-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        TestDb.Reset()
        Directory.CreateDirectory(mcDir)
        GlobalInstances.Logger = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Logs.dll", "Telvanor.Logs.Logger")
        GlobalInstances.Queue = New List(Of __document)
        GlobalInstances.Tasks = New List(Of __taskforgrid)
        GlobalInstances.LicenseType = Global.Telvanor.Security.LicenseType.Free
    End Sub

    Private Shared Function Sql(tcSql As String, ParamArray taValues() As Object) As Object
        Using loConnection As New MySqlConnection(TestDb.ConnectionString)
            loConnection.Open()
            Using loCommand As New MySqlCommand(tcSql, loConnection)
                For i = 0 To taValues.Length - 1
                    loCommand.Parameters.AddWithValue("@p" & i, taValues(i))
                Next
                Return loCommand.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Condition lines as ConditionEditor writes them: the text contains tcWord.</summary>
    Private Shared Function Contains(tcWord As String) As String
        Return String.Join(vbCrLf, "0" & vbTab & "0" & vbTab & "None" & vbTab & "False" & vbTab & "False" & vbTab & "0",
                           "1" & vbTab & "0" & vbTab & "Text" & vbTab & "Equals" & vbTab & tcWord) & vbCrLf
    End Function

    Private Shared Function TextImage(tcText As String, toFormat As Imaging.ImageFormat) As Byte()
        Using loBitmap As New Bitmap(600, 120), loStream As New MemoryStream()
            Using g = Graphics.FromImage(loBitmap), loFont As New Font(FontFamily.GenericSansSerif, 32)
                g.Clear(Color.White)
                g.DrawString(tcText, loFont, Brushes.Black, 10, 30)
            End Using
            loBitmap.Save(loStream, toFormat)
            Return loStream.ToArray()
        End Using
    End Function

    ''' <summary>A one-page PDF with an optional text layer and an optional JPEG image.</summary>
    Private Shared Function MakePdf(tcText As String, laJpeg As Byte()) As Byte()
        Dim loLatin = System.Text.Encoding.GetEncoding("ISO-8859-1")
        Dim lcContent = If(tcText Is Nothing, "", $"BT /F1 18 Tf 20 200 Td ({tcText}) Tj ET ") & If(laJpeg Is Nothing, "", "q 600 0 0 120 20 20 cm /Im1 Do Q")
        Dim loObjects As New List(Of Byte()) From {
            loLatin.GetBytes("<< /Type /Catalog /Pages 2 0 R >>"),
            loLatin.GetBytes("<< /Type /Pages /Kids [3 0 R] /Count 1 >>"),
            loLatin.GetBytes("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 700 300] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> /XObject << /Im1 6 0 R >> >> >>"),
            loLatin.GetBytes($"<< /Length {lcContent.Length} >>" & vbLf & "stream" & vbLf & lcContent & vbLf & "endstream"),
            loLatin.GetBytes("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"),
            loLatin.GetBytes($"<< /Type /XObject /Subtype /Image /Width 600 /Height 120 /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {If(laJpeg?.Length, 0)} >>" & vbLf & "stream" & vbLf).
                Concat(If(laJpeg, {})).Concat(loLatin.GetBytes(vbLf & "endstream")).ToArray()}
        Using loStream As New MemoryStream()
            Dim Write = Sub(tcPart As String) loStream.Write(loLatin.GetBytes(tcPart), 0, tcPart.Length)
            Dim loOffsets As New List(Of Long)
            Write("%PDF-1.4" & vbLf)
            For i = 0 To loObjects.Count - 1
                loOffsets.Add(loStream.Position)
                Write($"{i + 1} 0 obj" & vbLf)
                loStream.Write(loObjects(i), 0, loObjects(i).Length)
                Write(vbLf & "endobj" & vbLf)
            Next
            Dim lnXref = loStream.Position
            Write($"xref{vbLf}0 {loObjects.Count + 1}{vbLf}0000000000 65535 f {vbLf}" & String.Concat(loOffsets.Select(Function(o) o.ToString("D10") & " 00000 n " & vbLf)))
            Write($"trailer{vbLf}<< /Size {loObjects.Count + 1} /Root 1 0 R >>{vbLf}startxref{vbLf}{lnXref}{vbLf}%%EOF{vbLf}")
            Return loStream.ToArray()
        End Using
    End Function

    Private Shared Function Docx(tcText As String) As Byte()
        Using loStream As New MemoryStream()
            Dim loDoc As New XWPFDocument()
            loDoc.CreateParagraph().CreateRun().SetText(tcText)
            loDoc.Write(loStream)
            Return loStream.ToArray()
        End Using
    End Function

    ''' <summary>Writes the file and queues it as the input folder and the mail check do.</summary>
    Private Function Queue(tcName As String, laContent As Byte(), Optional tlFromMail As Boolean = False) As __document
        Dim lcFile = Path.Combine(mcDir, Guid.NewGuid.ToString("N"), tcName)
        Directory.CreateDirectory(Path.GetDirectoryName(lcFile))
        File.WriteAllBytes(lcFile, laContent)
        FileExecutor.AddDocumentToQueue(lcFile, "", tlFromMail, "sender")
        Return Load(CInt(Sql("SELECT MAX(pk_id) FROM documents")))
    End Function

    Private Shared Function Load(tnId As Integer) As __document
        Dim loDocuments As New Global.Telvanor.BusinessObjects.Documents
        loDocuments.GetById(tnId)
        Return loDocuments.Items(0)
    End Function

    <Fact>
    Public Sub InputFolder_TasksTimerAndMainFormQueue_CategoriseAndCopyNumbered()
        Dim lcIn = Path.Combine(mcDir, "in"), lcRules = Path.Combine(mcDir, "rules")
        Directory.CreateDirectory(lcIn)
        GlobalInstances.Configurator.InputDirectory = lcIn
        Sql("UPDATE categories SET `condition`=@p0 WHERE pk_id=3", Contains("INVOICE"))
        Sql("INSERT INTO rules (name, `condition`, output_directory, use_output_directory) VALUES ('To folder', @p0, @p1, 1)", Contains("INVOICE"), lcRules)
        Global.Telvanor.Kernel.App.AppTypeName = "Server"
        Dim llListed As Boolean
        Try
            FormsPump.OnUiThread(Sub()
                                     GlobalInstances.TasksTimer = New Timer With {.Interval = 300, .Enabled = True}
                                     Using loMain As New Global.App.Layout.MainForm
                                         loMain.Show()
                                         File.WriteAllBytes(Path.Combine(mcDir, "invoice.png"), TextImage("INVOICE 42", Imaging.ImageFormat.Png))
                                         For Each lcCopy In {"invoice.png", "invoice (1).png"}
                                             ' Copied in by another process that writes it in pieces.
                                             Process.Start("sh", $"-c ""{{ sleep 0.3; head -c 1000 {mcDir}/invoice.png; sleep 0.3; tail -c +1001 {mcDir}/invoice.png; }} > {lcIn}/invoice.png""")
                                             FormsPump.Until(Function()
                                                                 llListed = llListed OrElse GlobalInstances.Tasks.Count > 0
                                                                 Return File.Exists(Path.Combine(lcRules, lcCopy))
                                                             End Function, 60000)
                                             Assert.True(File.Exists(Path.Combine(lcRules, lcCopy)), lcCopy)
                                         Next
                                         ' The task list showed the document while it was processed.
                                         Assert.True(llListed)
                                         FormsPump.Until(Function() GlobalInstances.Queue.Count = 0 And GlobalInstances.Tasks.Count = 0, 5000)
                                         Assert.Empty(GlobalInstances.Tasks)
                                     End Using
                                 End Sub)
        Finally
            GlobalInstances.TasksTimer.Enabled = False
            GlobalInstances.MailTimer.Enabled = False
            GlobalInstances.FileWatcher = Nothing
            Global.Telvanor.Kernel.App.AppTypeName = Nothing
        End Try
        Assert.Empty(Directory.GetFiles(lcIn))
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM documents WHERE fk_category=3 AND locked=0 AND source LIKE 'File|%invoice.png' AND ocr_data LIKE '%INVOICE 42%'"))
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tasks"))
    End Sub

    <Fact>
    Public Sub Extraction_ImageInEachLanguage_PdfTextLayerAndImages()
        Dim loExecutor As New FileExecutor()
        Dim loImage = Queue("scan.png", TextImage("INVOICE 42", Imaging.ImageFormat.Png))
        Assert.Equal(5, loImage.__Fk_Category)
        loImage.__Ocr_Languages = "eng,deu"
        Dim loResult = loExecutor.ExecuteBitmapFile(loImage)
        Assert.Matches("(?s)<eng>.*INVOICE 42.*<deu>.*INVOICE 42", loResult.Data)
        ' Without its own languages a document takes those of its category.
        Sql("UPDATE categories SET languages='deu' WHERE pk_id=2")
        loImage.__Ocr_Languages = ""
        loImage.__Fk_Category = 2
        Assert.Matches("^<deu>", loExecutor.ExecuteBitmapFile(loImage).Data)

        Dim laJpeg = TextImage("CONTRACT 7", Imaging.ImageFormat.Jpeg)
        loResult = loExecutor.ExecutePdfFile(Queue("both.pdf", MakePdf("INVOICE pdf 77", laJpeg)))
        Assert.Matches("(?s)^<text>.*INVOICE pdf 77.*<eng>.*CONTRACT 7", loResult.Data)
        Assert.Equal(100, loResult.Confidence)
        loResult = loExecutor.ExecutePdfFile(Queue("image.pdf", MakePdf(Nothing, laJpeg)))
        Assert.InRange(loResult.Confidence, 50, 100)
        Assert.Equal(0, loExecutor.ExecutePdfFile(Queue("empty.pdf", MakePdf(Nothing, Nothing))).Confidence)
    End Sub

    <Fact>
    Public Sub ExecuteFile_ArchiveQueuesEachSupportedFile_UnknownLogged_TasksDropped()
        Dim laZip As Byte()
        Using loZip = ZipArchive.Create(), loStream As New MemoryStream()
            loZip.AddEntry("sub/scan.png", New MemoryStream(TextImage("CONTRACT 7", Imaging.ImageFormat.Png)))
            loZip.AddEntry("read.txt", New MemoryStream(System.Text.Encoding.ASCII.GetBytes("text")))
            loZip.SaveTo(loStream, New SharpCompress.Writers.WriterOptions(SharpCompress.Common.CompressionType.Deflate))
            laZip = loStream.ToArray()
        End Using
        Dim loEngine As New OcrEngine()
        Dim loArchive = Queue("pack.zip", laZip, True)
        Dim loNotes = Queue("notes.txt", {65}, True)
        loEngine.ExecuteFile(loArchive)
        loEngine.ExecuteFile(loNotes)

        Dim loScan = Load(CInt(Sql("SELECT pk_id FROM documents WHERE name='scan'")))
        Assert.StartsWith("Mail|", loScan.__Source)
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM tasks"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM tasks WHERE fk_document=@p0", loScan.__Pk_id))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM logs WHERE message LIKE '%read.txt%not supported%'"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM logs WHERE message LIKE 'Unknown file type:%notes.txt%'"))
        ' The unpacked image goes on like any mail attachment: it keeps the System category.
        loEngine.ExecuteFile(loScan)
        Assert.Contains("CONTRACT 7", Load(loScan.__Pk_id).__Ocr_Data)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tasks"))
    End Sub

    ''' <summary>A document the Client imported (a file or scanned pages) is read in the languages it was given.</summary>
    <Fact>
    Public Sub ExecuteFile_ImportedDocumentIsReadInItsOwnLanguages()
        Dim loDocuments As New Global.Telvanor.BusinessObjects.Documents
        loDocuments.Items.Add(New Global.Telvanor.BusinessObjects.Document(0, "scan", TextImage("INVOICE 42", Imaging.ImageFormat.Jpeg), "", "Import", Now, Now, 1, "", Guid.NewGuid.ToString, 0, "JPG", "", 0, "eng,deu"))
        loDocuments.Save()
        Dim lnId = loDocuments.Items(0).__Pk_id
        Dim loTasks As New Global.Telvanor.BusinessObjects.Tasks
        loTasks.Items.Add(New Global.Telvanor.BusinessObjects.Task(0, lnId))
        loTasks.Save()
        Call New OcrEngine().ExecuteFile(Load(lnId))
        Assert.Matches("(?s)^<eng>.*INVOICE 42.*<deu>.*INVOICE 42", Load(lnId).__Ocr_Data)
        Assert.True(Load(lnId).__Confidence > 0)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tasks"))
    End Sub

    <Fact>
    Public Sub ExecuteFile_ConditionPicksCategory_RuleSendsMail()
        ' The mail servers' start resets the database.
        Using loServers As New MailTests.MailServers()
            Sql("UPDATE categories SET `condition`=@p0 WHERE pk_id=2", Contains("CONTRACT"))
            Sql("UPDATE categories SET `condition`=@p0 WHERE pk_id=3", Contains("INVOICE"))
            Sql("INSERT INTO rules (name, `condition`, email, use_email) VALUES ('Contracts', @p0, 'office@example.org', 1)", Contains("CONTRACT"))
            ' A folder that can't be made is logged, and the document's processing ends as usual.
            Sql("INSERT INTO rules (name, `condition`, output_directory, use_output_directory) VALUES ('Unwritable', @p0, '/proc/telvanor', 1)", Contains("Nothing"))
            With GlobalInstances.Configurator
                .EmailAddress = "test@localhost"
                .EmailPassword = "test"
                .SmtpServer = "127.0.0.1"
                .SmtpPort = "10025"
            End With
            GlobalInstances.MailClient = Global.Telvanor.ObjectFactory.ObjectFactory.CreateObject("Telvanor.Mail.dll", "Telvanor.Mail.Mailer")
            Dim loEngine As New OcrEngine()
            Dim loContract = Queue("contract.docx", Docx("CONTRACT docx 9"))
            Dim loOther = Queue("other.docx", Docx("Nothing to match"))
            Dim loMailed = Queue("mailed.docx", Docx("CONTRACT by mail"), True)
            For Each loDocument In {loContract, loOther, loMailed}
                loEngine.ExecuteFile(loDocument)
            Next

            Assert.Equal(2, Load(loContract.__Pk_id).__Fk_Category)
            Assert.Equal(1, Load(loOther.__Pk_id).__Fk_Category)
            Assert.Equal(5, Load(loMailed.__Pk_id).__Fk_Category)
            Dim laMails = Directory.GetFiles(Path.Combine(loServers.Directory, "smtp")).OrderBy(Function(f) f).Select(Function(f) MimeMessage.Load(f)).ToArray()
            Assert.Equal({"contract.docx", "mailed.docx"}, laMails.Select(Function(m) m.Attachments.OfType(Of MimePart)().Single().FileName))
            Assert.Contains("Contracts", laMails(0).Subject)
            Assert.Equal("office@example.org", laMails(0).To.ToString())
        End Using
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tasks"))
    End Sub
End Class
