' Brings files into a document queue and turns stored documents into text with a confidence score.
' AddDocumentToQueue reads a file into a document record, saves it in the System category, deletes
' the file and saves a task that points at the new document. ExecuteArchiveFile unpacks a stored
' archive into a temporary directory and sends each supported entry back through
' AddDocumentToQueue under one shared group id. The bitmap, PDF and office methods rebuild the
' content from the stored bytes and return a DocumentResult. FileTypeChecker maps extensions to
' these handlers and decides which extracted files may enter the queue.
Imports System.IO
Imports Telvanor.Reflection.Reflection
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports NPOI.XWPF.UserModel
Imports SevenZipExtractor
Imports Tesseract
Imports BitMiracle.Docotic.Pdf
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.ObjectFactory
Imports System.Linq
Imports Microsoft.VisualBasic.ApplicationServices
Imports Telvanor.Security

Public Class FileExecutor

	'Переменные класса
	Dim _language As String = String.Empty
	''' <summary>
	''' _language and _engine form a pair used only by RecognizeScreenshot: the engine was built for
	''' the language string held in _language, and both are replaced together.
	''' </summary>
	Dim _engine As TesseractEngine = Nothing

	''' <summary>
	''' A file counts as locked when it cannot be opened for exclusive read-write, or while it is
	''' empty or its length still changes over half a second (mono does not enforce share modes
	''' between processes, so a file still being copied in opens). Any exception counts as
	''' locked. A missing file returns False.
	''' </summary>
	Private Shared Function IsFileLocked(tcPath As String) As Boolean
		Dim llResult As Boolean = False

		If File.Exists(tcPath) Then
			Try
				Using stream = New FileStream(tcPath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
				End Using
				Dim lnLength As Long = New FileInfo(tcPath).Length
				Threading.Thread.Sleep(500)
				llResult = lnLength = 0 OrElse lnLength <> New FileInfo(tcPath).Length
			Catch
				llResult = True
			End Try
		End If

		Return llResult
	End Function

	''' <summary>
	''' Gathers distinct, non-empty OCR language codes from categories; an id of 0 or the System
	''' category's id reads every category, and any other id reads only that one. For example,
	''' categories with eng,rus and rus,deu give eng, rus, deu in first-seen order.
	''' </summary>
	Private Function GetLanguagesList(Optional tnCategoryId As Integer = 0) As List(Of String)
		Dim loCategories As __categories = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_CATEGORIES, Nothing), __categories)
		loCategories.__GetByName(New Translator().GetCaption(CategoriesCaptions.System, GlobalInstances.Language))
		Dim oCategories As __categories = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_CATEGORIES, Nothing), __categories)

		' Or evaluates both sides, so the System category lookup must return at least one item
		' even when the id is 0, or __Items(0) fails.
		If tnCategoryId = 0 Or tnCategoryId = loCategories.__Items(0).__Pk_id Then
			oCategories.__GetAll()
		Else
			oCategories.__GetById(tnCategoryId)
		End If

		Dim result As New List(Of String)

		For Each category In oCategories.__Items
			For Each lcLanguage As String In category.__Languages
				If Not result.Contains(lcLanguage) AndAlso Not String.IsNullOrEmpty(lcLanguage) Then result.Add(lcLanguage)
			Next
		Next

		Return result
	End Function

	''' <summary>
	''' Scales with nearest-neighbour sampling, which copies pixels without blending. The Using
	''' disposes only the Graphics; the caller owns the returned bitmap and must dispose it.
	''' </summary>
	Private Function ResizeBitmap(bitmap As Bitmap, width As Integer, height As Integer) As Bitmap
		Dim resizedBitmap As Bitmap = New Bitmap(width, height)
		Using g As Graphics = Graphics.FromImage(resizedBitmap)
			g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
			g.DrawImage(bitmap, 0, 0, width, height)
			Return resizedBitmap
		End Using
	End Function

	''' <summary>
	''' Stores a file as a document, removes it from disk and queues a processing task for it;
	''' callers pass a shared group id to link documents, as ExecuteArchiveFile does.
	''' </summary>
	Public Shared Sub AddDocumentToQueue(tcFileName As String, Optional tcGroupId As String = "", Optional tlFromMail As Boolean = False,
	                                     Optional tcComment As String = "")

		Dim content(0) As Byte

		' This array matches the document constructor's parameters; every value the record needs
		' is set below, and the one-byte content array is replaced by the file bytes.
		Dim loParameters() As Object = {0, String.Empty, content, String.Empty, String.Empty, Now, Now, 0, String.Empty, String.Empty, 0,
		                                String.Empty, String.Empty, 0, String.Empty}
		If String.IsNullOrEmpty(tcGroupId) Then
			' With no group id given, the document gets a new group of its own.
			tcGroupId = Guid.NewGuid.ToString
		End If

		Dim loschemaDocument As __document = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENT, loParameters), __document)

		' Spins until IsFileLocked reports the file free; a missing file ends the wait at once,
		' and File.ReadAllBytes then throws.
		Do While IsFileLocked(tcFileName)
		Loop

		With loschemaDocument
			.__Content = File.ReadAllBytes(tcFileName)
			Dim loDate = Now
			.__Created_Date = loDate
			.__Edited_Date = loDate
			.__Group_id = tcGroupId
			If tlFromMail Then
				' The source is stored as caption, then "|", then the full path;
				' ExecuteArchiveFile splits on "|" and compares the first part with MailFile to
				' carry the mail flag on to extracted entries.
				.__Source = MainCaptions.MailFile & "|" & tcFileName
			Else
				.__Source = MainCaptions.LocalFile & "|" & tcFileName
			End If

			.__Name = Path.GetFileNameWithoutExtension(tcFileName)
			' For "scan.Report.Pdf", Name becomes "scan.Report" and Type becomes "PDF", the form
			' ExecuteOfficeFile lowercases before comparing.
			.__Type = Path.GetExtension(tcFileName).Trim(".").ToUpper
			.__Comment = tcComment
		End With

		Dim schemaCategory As __categories = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_CATEGORIES, Nothing), __categories)
		schemaCategory.__GetByName(New Translator().GetCaption(CategoriesCaptions.System, GlobalInstances.Language))
		' New documents always go into the System category, whatever the file is.
		loschemaDocument.__Fk_Category = schemaCategory.__Items(0).__Pk_id

		Dim oDocuments As __documents = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_DOCUMENTS, Nothing), __documents)
		oDocuments.__Items.Add(loschemaDocument)
		oDocuments.__Save()

		' The file is deleted only after the document is saved, so a failed save leaves it on
		' disk; a failed delete is logged and does not stop the task from being queued.
		Try
			If File.Exists(tcFileName) Then
				File.Delete(tcFileName)
				GlobalInstances.Logger.__Write(MainCaptions.File & tcFileName & MainCaptions.HasBeenDeleted, MessageType.Debug)
			End If
		Catch ex As Exception
			GlobalInstances.Logger.__Write(ex.Message & vbCrLf & ex.StackTrace, MessageType.Critical)
		End Try

		Dim loTasks As __tasks = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_TASKS, Nothing), __tasks)
		' The task's parameters use the key read from the saved item, so the task is created only
		' after __Save.
		loParameters = New Object() {0, oDocuments.__Items(0).__Pk_id}

		Dim loTask As __task = DirectCast(ObjectFactory.ObjectFactory.CreateObject("Telvanor.BusinessObjects", CLASSES_BUSINESS_OBJECTS.CLASS_TASK, loParameters), __task)

		loTasks.__Items.Add(loTask)
		loTasks.__Save()

	End Sub

	''' <summary>
	''' Unpacks a stored archive to a fresh temporary directory and queues each supported entry;
	''' nested archives are queued again and unpacked later through this same method.
	''' </summary>
	Public Sub ExecuteArchiveFile(toDocument As __document)
		Dim loFormat As SevenZipFormat

		Dim laSource() As String = toDocument.__Source.Split("|")

		Dim lcSource As String = laSource(1)
		Dim llFromMail As Boolean = laSource(0) = MainCaptions.MailFile

		' This list must match FileTypeChecker.ArchiveExtensions; an extension outside it leaves
		' loFormat at its default value.
		Select Case Path.GetExtension(lcSource).ToLower
			Case ".zip"
				loFormat = SevenZipFormat.Zip
			Case ".7z", ".7zip"
				loFormat = SevenZipFormat.SevenZip
			Case ".arj"
				loFormat = SevenZipFormat.Arj
			Case ".cab"
				loFormat = SevenZipFormat.Cab
			Case ".gzip"
				loFormat = SevenZipFormat.GZip
			Case ".iso"
				loFormat = SevenZipFormat.Iso
			Case ".tar"
				loFormat = SevenZipFormat.Tar
			Case ".rar"
				loFormat = SevenZipFormat.Rar
			Case ".apm"
				loFormat = SevenZipFormat.APM
			Case ".bz2"
				loFormat = SevenZipFormat.BZip2
			Case ".chm"
				loFormat = SevenZipFormat.Chm
			Case ".deb"
				loFormat = SevenZipFormat.Deb
			Case ".dmg"
				loFormat = SevenZipFormat.Dmg
			Case ".xar"
				loFormat = SevenZipFormat.Xar
			Case ".wim"
				loFormat = SevenZipFormat.Wim
			Case ".rpm"
				loFormat = SevenZipFormat.Rpm
			Case ".lzh"
				loFormat = SevenZipFormat.Lzh
		End Select

		Dim lcNewArchiveDirectory As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)
		Using fs As New MemoryStream(toDocument.__Content)
			fs.Position = 0
			Using archive = New ArchiveFile(fs, loFormat)
				If archive.Entries.Count > 0 Then
					archive.Extract(lcNewArchiveDirectory, True)
				End If
			End Using
		End Using

		Try
			' Deletes the original file named in the source, if it is still there; a failure is
			' only logged at Debug level.
			File.Delete(lcSource)
		Catch ex As Exception
			GlobalInstances.Logger.__Write(MainCaptions.AttachedFile & lcSource & MainCaptions.Unlocked & ex.Message, MessageType.Debug)
		End Try

		' One group id for every entry keeps all files from the same archive linked.
		Dim lcGroupId As String = Guid.NewGuid.ToString

		' lcSource is reused as the loop variable. AddDocumentToQueue deletes each extracted file
		' once it is stored; files that fail CanProceedFile stay in the temporary directory.
		For Each lcSource In Directory.GetFiles(lcNewArchiveDirectory, FileMasks.AllFiles, SearchOption.AllDirectories)
			If FileTypeChecker.CanProceedFile(lcSource) Then
				AddDocumentToQueue(lcSource, lcGroupId, llFromMail, String.Empty)
			Else
				GlobalInstances.Logger.__Write(MainCaptions.File2 & lcSource & MainCaptions.FormatIsNotSupported, MessageType.Info)
			End If
		Next

	End Sub

	''' <summary>
	''' Runs OCR on the whole image once per language, building a new engine for each language, and
	''' joins every language's text into one string.
	''' </summary>
	Public Function ExecuteBitmapFile(toDocument As __document) As DocumentResult
		Dim rc As Single

		Dim coLanguages = GetLanguagesList(toDocument.__Fk_Category)
		If Not String.IsNullOrWhiteSpace(toDocument.__Ocr_Languages) Then
			' A comma list on the document replaces the category languages; items are not trimmed,
			' so "eng, rus" passes " rus" to the engine.
			coLanguages = toDocument.__Ocr_Languages.Split(",").ToList
		End If

		Dim oDocumentResult As New DocumentResult
		Dim lcRecognizedText As String = String.Empty

		Using fs As New MemoryStream(toDocument.__Content)
			Using bitmap As New Bitmap(fs)
				For Each lcLanguage As String In coLanguages
					Using engine = New TesseractEngine(AppInfo.TesseractDatafilesPath, lcLanguage, EngineMode.LstmOnly)
						Using page = engine.Process(bitmap)
							Using iterator As ResultIterator = page.GetIterator()
								lcRecognizedText = lcRecognizedText & OcrLanguage.Language & lcLanguage & OcrLanguage.LanguageResultBegin & page.GetText & OcrLanguage.LanguageResultEnd &
				                                   lcLanguage &
				                                   OcrLanguage.LanguageResultBegin
								' The word-level confidence is read straight from a new iterator;
								' rc keeps the highest value across languages, so 62 for eng and
								' 81 for rus give 81.
								Dim rc2 = iterator.GetConfidence(PageIteratorLevel.Word)
								If rc < rc2 Then
									rc = rc2
								End If
							End Using
						End Using
					End Using
				Next
			End Using
		End Using

		oDocumentResult.Confidence = rc
		oDocumentResult.Data = lcRecognizedText

		Return oDocumentResult
	End Function

	''' <summary>
	''' Reads text directly from docx or xlsx content; any other type gives empty text, still with
	''' confidence 100.
	''' </summary>
	Public Function ExecuteOfficeFile(toDocument As __document) As DocumentResult
		Dim oDocumentResult As New DocumentResult
		Dim lcText As String = String.Empty

		Using loContent As New MemoryStream(toDocument.__Content)
			' The stored type is upper case without the dot (see AddDocumentToQueue).
			If toDocument.__Type.ToLower = "docx" Then
				Dim doc As XWPFDocument = New XWPFDocument(loContent)
				For Each p As XWPFParagraph In doc.Paragraphs
					lcText = lcText & p.Text & vbCrLf
				Next p

				' Table text is added after all paragraph text, one cell per line, row by row.
				For Each tbl As XWPFTable In doc.Tables
					For i As Integer = 0 To tbl.Rows.Count - 1
						For Each cell As XWPFTableCell In tbl.Rows(i).GetTableCells()
							lcText = lcText & cell.GetText() & vbCrLf
						Next
					Next
				Next

				lcText = OcrLanguage.LanguageResultPlain & lcText & OcrLanguage.LanguageResultEnd
			End If
			If toDocument.__Type.ToLower = "xlsx" Then
				Dim book As XSSFWorkbook = New XSSFWorkbook(loContent)
				For i As Integer = 0 To book.NumberOfSheets - 1
					Dim sheet As ISheet = book.GetSheetAt(i)
					For j As Integer = 0 To sheet.LastRowNum
						If sheet.GetRow(j) IsNot Nothing Then
							' Missing rows and cells come back as Nothing and are skipped, so gaps
							' in a sparse sheet add no lines.
							For k As Integer = 0 To sheet.GetRow(j).LastCellNum
								If sheet.GetRow(j).GetCell(k) IsNot Nothing Then
									lcText = lcText & sheet.GetRow(j).GetCell(k).ToString() & vbCrLf
								End If
							Next
						End If
					Next
				Next
				lcText = OcrLanguage.LanguageResultExcel & lcText & OcrLanguage.LanguageResultEnd
			End If
		End Using

		' The text comes straight from the file rather than from OCR, so the confidence is fixed
		' at 100.
		oDocumentResult.Confidence = 100
		oDocumentResult.Data = lcText
		Return oDocumentResult
	End Function

	''' <summary>
	''' Joins each page's text layer, each page's text preceded by a line break, then OCRs every
	''' embedded image in every language. Unlike ExecuteBitmapFile, confidences are summed here so
	''' they can be averaged below.
	''' </summary>
	Public Function ExecutePdfFile(toDocument As __document) As DocumentResult
		Dim rc As Single = 0

		Dim coLanguages = GetLanguagesList(toDocument.__Fk_Category)
		If Not String.IsNullOrWhiteSpace(toDocument.__Ocr_Languages) Then
			coLanguages = toDocument.__Ocr_Languages.Split(",").ToList
		End If

		Dim oDocumentResult As New DocumentResult
		Dim lcResult As String = String.Empty
		Dim lcOcrResult As String = String.Empty

		Dim lnImagesCount = 0
		Using fs As New MemoryStream(toDocument.__Content)
			Using oPdfDocument = New PdfDocument(fs)
				For Each lopage As PdfPage In oPdfDocument.Pages
					lcResult = lcResult & vbCrLf & lopage.GetText

					For Each image As PdfImage In lopage.GetImages
						lnImagesCount = lnImagesCount + 1
						Using str As New MemoryStream()
							' Each image is written to a stream and decoded into a Bitmap, which
							' is what Tesseract processes.
							image.Save(str)
							Using bitmap As New Bitmap(str)
								For Each lcLanguage As String In coLanguages
									Using engine = New TesseractEngine(AppInfo.TesseractDatafilesPath, lcLanguage,
										                               EngineMode.LstmOnly)
										Using page = engine.Process(bitmap)
											Using Iterator As ResultIterator = page.GetIterator()

												lcOcrResult = lcOcrResult & OcrLanguage.Language & lcLanguage &
				                                              OcrLanguage.LanguageResultBegin & page.GetText &
				                                              OcrLanguage.LanguageResultEnd &
				                                              lcLanguage & OcrLanguage.LanguageResultBegin

												rc = rc + Iterator.GetConfidence(PageIteratorLevel.Word)
											End Using
										End Using
									End Using
								Next
							End Using
						End Using
					Next
				Next
			End Using
		End Using

		' With no text layer, confidence is the sum divided by the number of images and languages,
		' capped at 100. For example, 2 images in 2 languages scoring 80, 70, 60 and 90 give
		' 300 / 4 = 75. Any text layer gives 100; no text and no image gives 0.
		If String.IsNullOrWhiteSpace(lcResult) Then
			Dim lnRc As Double = If(lnImagesCount = 0, 0, rc / (lnImagesCount * coLanguages.Count))

			If lnRc > 100 Then
				lnRc = 100
			End If
			oDocumentResult.Confidence = lnRc
		Else
			oDocumentResult.Confidence = 100
		End If

		' The text-layer block comes first, followed by all OCR blocks in page, image and language
		' order.
		lcResult = OcrLanguage.LanguageResultPlain & lcResult & OcrLanguage.LanguageResultEnd & lcOcrResult
		oDocumentResult.Data = lcResult

		Return oDocumentResult
	End Function

	''' <summary>
	''' Reuses the cached engine while tcLanguages stays the same and disposes it before building a
	''' new one for a changed language string.
	''' </summary>
	Public Function RecognizeScreenshot(toImage As Image, tcLanguages As String) As String
		Dim lcResult As String = String.Empty
		If _language <> tcLanguages Then
			_language = tcLanguages
			_engine?.Dispose()
			_engine = New TesseractEngine(AppInfo.TesseractDatafilesPath, tcLanguages, EngineMode.LstmOnly)
		End If
		Using bitmap As New Bitmap(toImage)
			' The image is scaled up four times before OCR, so 300x120 becomes 1200x480;
			' nearest-neighbour sampling keeps glyph edges hard.
			Dim newSizeBitmap = ResizeBitmap(bitmap, bitmap.Width * 4, bitmap.Height * 4)
			Using page = _engine.Process(newSizeBitmap)
				Using Iterator As ResultIterator = page.GetIterator()
					lcResult = page.GetText
				End Using
			End Using
			' The enlarged copy is created outside a Using, so it is disposed here by hand.
			newSizeBitmap.Dispose()
		End Using

		' Demo and TELVANOR licences keep only the first 512 characters and add a saved-symbols
		' notice.
		If GlobalInstances.LicenseType = LicenseType.Demo Or GlobalInstances.LicenseType = LicenseType.TELVANOR Then
			If lcResult.Length > 512 Then
				Dim lcMessage = MainCaptions.SavedSymbols
				lcMessage = New Translator().GetCaption(lcMessage, GlobalInstances.Language)
				lcResult = lcResult.Substring(0, 512) & AnyEnding.Points & lcMessage
			End If
		End If
		Return lcResult
	End Function

End Class

''' <summary>
''' Sorts files into handled categories by extension alone, lowercased first, so "SCAN.PNG" matches
''' ".png". Categories are checked in the order archive, bitmap, PDF, office.
''' </summary>
Public Class FileTypeChecker
	''' <summary>
	''' These entries must match the Select Case in ExecuteArchiveFile, which picks the unpack
	''' format.
	''' </summary>
	Public Shared ReadOnly ArchiveExtensions As New List(Of String)(New String() _
               {".zip", ".7z", ".7zip", ".arj", ".cab", ".gzip", ".iso", ".tar", ".rar", ".apm", ".bz2", ".chm", ".deb", ".dmg", ".xar", ".wim", ".rpm", ".lzh"})

	Public Shared ReadOnly BitmapExtensions As New List(Of String)(New String() _
				{".bmp", ".jpg", ".jpeg", ".png", ".gif", ".tiff"})

	Public Shared ReadOnly OfficeExtensions As New List(Of String)(New String() _
			{".xlsx", ".docx"})

	Public Shared ReadOnly PdfExtensions As New List(Of String)(New String() _
		 {".pdf"})

	'Решение файла
	Public Shared Function CanProceedFile(tcFile As String) As Boolean
		Dim lcExtension As String = Path.GetExtension(tcFile).ToLower

		If ArchiveExtensions.Contains(lcExtension) Then
			Return True
		ElseIf BitmapExtensions.Contains(lcExtension) Then
			Return True
		ElseIf PdfExtensions.Contains(lcExtension) Then
			Return True
		ElseIf OfficeExtensions.Contains(lcExtension) Then
			Return True
		Else
			GlobalInstances.Logger.__Write(MainCaptions.FormatIsNotSupported2 & tcFile, MessageType.Debug)
			Return False
		End If
	End Function

	'Определение типа файла
	Public Shared Function GetFileType(tcFile As String) As FileType
		Dim lcExtension As String = Path.GetExtension(tcFile).ToLower

		If ArchiveExtensions.Contains(lcExtension) Then
			GlobalInstances.Logger.__Write(MainCaptions.FileRecognizedAsArchive, MessageType.Debug)
			Return FileType.Archive
		ElseIf BitmapExtensions.Contains(lcExtension) Then
			GlobalInstances.Logger.__Write(MainCaptions.FileRecognizedAsBitmap, MessageType.Debug)
			Return FileType.Bitmap
		ElseIf PdfExtensions.Contains(lcExtension) Then
			GlobalInstances.Logger.__Write(MainCaptions.FileRecognizedAsPDF, MessageType.Debug)
			Return FileType.Pdf
		ElseIf OfficeExtensions.Contains(lcExtension) Then
			GlobalInstances.Logger.__Write(MainCaptions.FileRecognizedAsOffice, MessageType.Debug)
			Return FileType.Office
		Else
			GlobalInstances.Logger.__Write(MainCaptions.FileTypeIsNotDefined, MessageType.Debug)
			Return FileType.Unknown
		End If
	End Function

	''' <summary>
	''' Matches the argument exactly against the FileFormats constants, without lowercasing; no
	''' match returns Nothing.
	''' </summary>
	Public Shared Function GetImageFormat(lcExtension As String) As Imaging.ImageFormat
		Select Case lcExtension
			Case FileFormats.Bmp
				Return Imaging.ImageFormat.Bmp
			Case FileFormats.Jpg, FileFormats.Jpeg
				Return Imaging.ImageFormat.Jpeg
			Case FileFormats.Png
				Return Imaging.ImageFormat.Png
			Case FileFormats.Gif
				Return Imaging.ImageFormat.Gif
			Case FileFormats.Tiff
				Return Imaging.ImageFormat.Tiff
			Case Else
				Return Nothing
		End Select

	End Function

	''' <summary>
	''' Combines the bitmap, office and PDF extensions in that order; archive extensions are left
	''' out.
	''' </summary>
	Public Shared Function GetListOfExtensions() As List(Of String)
		Dim loResult As New List(Of String)

		loResult.AddRange(BitmapExtensions)
		loResult.AddRange(OfficeExtensions)
		loResult.AddRange(PdfExtensions)

		Return loResult

	End Function
End Class
