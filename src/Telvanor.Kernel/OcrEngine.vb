' Runs recognition for one document and carries it through the rest of the pipeline. ExecuteFile
' takes the source path from the document's kind|path source string and hands the file to a
' FileExecutor chosen by detected type. It stores the OCR text and confidence on the document,
' assigns a category, saves the document, removes the source file and applies the first matching
' delivery rule. Each normal return after type detection ends with DeleteTasks and then
' UnlockDocument, which clear the stored tasks, the in-memory entry in GlobalInstances.Tasks and
' the document's lock. Category and rule conditions are both checked with Validator.IsValid
' against the OCR text.
Imports System.IO
Imports System.Threading
Imports Telvanor.BusinessObjects
Imports Telvanor.Languages
Imports Telvanor.Types
Imports Telvanor.Reflection.Reflection.Telvanor.BusinessObjects
Imports Telvanor.ObjectFactory

''' <summary>
''' Движок распознавания
''' </summary>
Public Class OcrEngine

    ''' <summary>
    ''' Снять задачу и блокировку с документа
    ''' </summary>
    ''' <param name="toDocument">Документ</param>
    Private Sub UnlockDocument(toDocument As Reflection.Reflection.Telvanor.BusinessObjects.__document)
        Dim llLocked As Boolean = False
        ' TryEnter without a timeout returns at once, so this loop keeps retrying with no wait
        ' until the global lock is taken.
        Do
            Try
                llLocked = Monitor.TryEnter(GlobalInstances.Lock)
            Finally
                ' Monitor.Exit is reached only on the attempt that took the lock, and the inner
                ' Finally releases it even if the task search or the unlock call throws.
                If llLocked Then
                    Try
                    For Each task In GlobalInstances.Tasks
                        ' A task belongs to the document when its creation date, name and type all
                        ' equal the document's, and only the first such task is handled.
                        If task.__Created_Date = toDocument.__Created_Date And task.__Name = toDocument.__Name And task.__Type = toDocument.__Type Then
                            ' The in-memory task is removed and the stored lock released while the
                            ' global lock is held; if no task matches, the document's lock is not
                            ' released here.
                            GlobalInstances.Tasks.Remove(task)
                            CType(ObjectFactory.ObjectFactory.CreateObject(Constants.ObjectBusinessModel, Constants.ObjectDocuments, Nothing),
                                  Reflection.Reflection.Telvanor.BusinessObjects.__documents).__TryUnlock(toDocument.__Pk_id, GlobalInstances.UserId)
                            ' Leaving right after Remove keeps the For Each from continuing over
                            ' the collection it just changed.
                            Exit For
                        End If
                    Next
                    Finally
                    Monitor.Exit(GlobalInstances.Lock)
                    End Try
                End If
            End Try
        Loop While Not llLocked
    End Sub

    ''' <summary>
    ''' Выполнить обработку файла
    ''' </summary>
    ''' <param name="toDocument">Документ для обработки</param>
    Public Sub ExecuteFile(toDocument As Reflection.Reflection.Telvanor.BusinessObjects.__document)
        Dim lcSourceFilePath As String = String.Empty
        ' Определяем файл для распознавания
        Select Case toDocument.__Source.Split("|")(0)
            Case Constants.SourceFileMonitor, Constants.SourceHotFolder
                lcSourceFilePath = toDocument.__Source.Split("|")(1)
            Case Constants.SourceMailMonitor
                ' For mail sources the document type is appended after Constants.Point to the
                ' stored part, so type detection sees the document type at the end of the name.
                lcSourceFilePath = toDocument.__Source.Split("|")(1) & Constants.Point & toDocument.__Type
            Case Else
                ' Other source kinds have no stored path, and the name built from
                ' Constants.Unknown and the type still lets detection go by the document type.
                lcSourceFilePath = Constants.Unknown & Constants.Point & toDocument.__Type
        End Select

        GlobalInstances.Logger.__Write($"{Constants.MessageFileSentToExecute}{lcSourceFilePath}", MessageType.Debug)

        Dim fExecutor As New FileExecutor()

        ' FileTypeChecker picks the branch from the path alone; the three recognised kinds fill
        ' __Ocr_Data and __Confidence, which the category and rule checks below read.
        Select Case FileTypeChecker.GetFileType(lcSourceFilePath)
            Case FileType.Bitmap
                Dim loOcrResult As DocumentResult = fExecutor.ExecuteBitmapFile(toDocument)
                toDocument.__Ocr_Data = loOcrResult.Data
                toDocument.__Confidence = loOcrResult.Confidence
            Case FileType.Pdf
                Dim loOcrResult As DocumentResult = fExecutor.ExecutePdfFile(toDocument)
                toDocument.__Ocr_Data = loOcrResult.Data
                toDocument.__Confidence = loOcrResult.Confidence
            Case FileType.Office
                Dim loOcrResult As DocumentResult = fExecutor.ExecuteOfficeFile(toDocument)
                toDocument.__Ocr_Data = loOcrResult.Data
                toDocument.__Confidence = loOcrResult.Confidence
            Case FileType.Archive
                ' The archive itself is not saved or routed; only its lock and tasks are
                ' released.
                fExecutor.ExecuteArchiveFile(toDocument)
                DeleteTasks(toDocument)
                UnlockDocument(toDocument)
                Exit Sub
            ' Unknown types are logged at Info level and dropped without saving, after their tasks
            ' and lock are cleared.
            Case FileType.Unknown
                GlobalInstances.Logger.__Write($"{Constants.UnknownFileType}{lcSourceFilePath}{Constants.Point}", MessageType.Info)
                DeleteTasks(toDocument)
                UnlockDocument(toDocument)
                Exit Sub
        End Select

        ' Only file-monitor and hot-folder documents are categorised here; mail documents keep
        ' whatever __Fk_Category they arrived with.
        If toDocument.__Source.Split("|")(0) = Constants.SourceFileMonitor Or
           toDocument.__Source.Split("|")(0) = Constants.SourceHotFolder Then

            Dim loCategories As Reflection.Reflection.Telvanor.BusinessObjects.__categories =
                ObjectFactory.ObjectFactory.CreateObject(Constants.ObjectBusinessModel, Constants.ObjectCategories, Nothing)
            loCategories.__GetAll()

            ' Ищем к какой категории документ подходит (кроме НЕ настроенных)
            toDocument.__Fk_Category = 1
            ' Category 1 is the default: it is assigned first, skipped as a candidate and kept
            ' when nothing else matches; the first matching category in __Items order wins.
            For Each category In loCategories.__Items
                If category.__Pk_id = 1 Then
                    Continue For
                End If
                ' Conditions are tested against the OCR text, and an empty condition makes IsValid
                ' return False, so it never selects a category.
                If Validator.IsValid(toDocument.__Ocr_Data, category.__Condition) Then
                    toDocument.__Fk_Category = category.__Pk_id
                    GlobalInstances.Logger.__Write($"{Constants.AssigningOfDefaultCategory}{lcSourceFilePath}{Constants.Point}",
                                                   MessageType.Debug)
                    Exit For
                End If
            Next
        End If

        ' Сохраняем документ в л/б
        Dim loDocuments As Reflection.Reflection.Telvanor.BusinessObjects.__documents =
            ObjectFactory.ObjectFactory.CreateObject(Constants.ObjectBusinessModel, Constants.ObjectDocuments, Nothing)
        ' The save comes before the source file is removed, so if __Save throws, the file stays in
        ' place.
        loDocuments.__Items.Add(toDocument)
        loDocuments.__Save()

        GlobalInstances.Logger.__Write($"{Constants.SavingToDbInfo}{lcSourceFilePath}{Constants.SavingToDbStartToDb}", MessageType.Debug)

        ' Удаляем из папки файл, т.к. он заведен в л/б
        Try
            ' A delete failure is logged as Critical and does not stop rule processing, because
            ' the document is already stored by then.
            If File.Exists(lcSourceFilePath) Then
                File.Delete(lcSourceFilePath)
                GlobalInstances.Logger.__Write($"{Constants.FileDeletingDebug1}{lcSourceFilePath}{Constants.FileDeletingDebug2}",
                                               MessageType.Debug)
            End If
        Catch ex As Exception
            GlobalInstances.Logger.__Write($"{ex.Message}{Constants.ExceptionStackTrace}{ex.StackTrace}",
                                           MessageType.Critical)
        End Try

        Dim loRules As Reflection.Reflection.Telvanor.BusinessObjects.__rules =
            ObjectFactory.ObjectFactory.CreateObject(Constants.ObjectBusinessModel, Constants.ObjectRules, Nothing)
        loRules.__GetAll()

        ' Rule 1 is never applied, and a rule needs e-mail or output-directory delivery enabled
        ' before its condition is even evaluated.
        For Each rule In loRules.__Items
            If rule.__Pk_id = 1 Then
                Continue For
            End If
            If (rule.__Use_Email Or rule.__Use_Output_Directory) AndAlso
                Validator.IsValid(toDocument.__Ocr_Data, rule.__Condition) Then

                GlobalInstances.Logger.__Write($"Execute file - Rule matches document",
                                               MessageType.Debug)

                ' Пишем в папку
                If rule.__Use_Output_Directory And Not String.IsNullOrEmpty(rule.__Output_Directory) Then
                    GlobalInstances.Logger.__Write($"Execute file - Rule writes file to output_directory {lcSourceFilePath}",
                                                   MessageType.Debug)
                    If Not Directory.Exists(rule.__Output_Directory) Then
                        Try
                            Directory.CreateDirectory(rule.__Output_Directory)
                        Catch ex As Exception
                            ' The copy below then fails and is logged as well.
                            GlobalInstances.Logger.__Write($"{ex.Message}{Constants.ExceptionStackTrace}{ex.StackTrace}",
                                MessageType.Critical)
                        End Try
                    End If

                    Try
                        ' The first candidate is name, Constants.Point and the lower-cased type;
                        ' this Try covers both naming and writing, so a failed write is logged
                        ' rather than thrown.
                        Dim lcFullPathToFileWithoutNumber As String = Path.Combine(rule.__Output_Directory, toDocument.__Name & Constants.Point & toDocument.__Type.ToLower)

                        If File.Exists(lcFullPathToFileWithoutNumber) Then
                            Dim lnNumber As Int32 = 1

                            ' Numbered candidates start at 1 and count up until a name is free, so
                            ' with the plain name and number 1 already taken the file gets number
                            ' 2; the numbered form puts SpecialCharInjectedBeforeNumberOfOutFile,
                            ' the number and SpecialCharInjectedAfterNumberOfOutFile between name
                            ' and type, without Constants.Point.
                            While File.Exists(lcFullPathToFileWithoutNumber)

                                lcFullPathToFileWithoutNumber = Path.Combine(rule.__Output_Directory,
                                    toDocument.__Name & Constants.SpecialCharInjectedBeforeNumberOfOutFile & lnNumber.ToString() & Constants.SpecialCharInjectedAfterNumberOfOutFile & toDocument.__Type.ToLower)
                                lnNumber += 1

                            End While

                        End If

                        ' The content written comes from __Content, not from the source path that
                        ' may already be deleted.
                        File.WriteAllBytes(lcFullPathToFileWithoutNumber, toDocument.__Content)
                        GlobalInstances.Logger.__Write($"{Constants.SavingToDbInfo}{lcFullPathToFileWithoutNumber}{Constants.FileSavedToFolder}",
                                                       MessageType.Debug)
                    Catch ex As Exception
                        GlobalInstances.Logger.__Write($"{ex.Message}{Constants.ExceptionStackTrace}{ex.StackTrace}",
                                                       MessageType.Critical)
                    End Try
                End If

                ' Шлем на почту
                If rule.__Use_Email And Not String.IsNullOrEmpty(rule.__Email) Then
                    ' Each send gets its own GUID-named temp folder, so the file can carry the
                    ' document's name without clashing. This branch has no exception handler, so a
                    ' failure while writing or sending leaves ExecuteFile before DeleteTasks and
                    ' UnlockDocument run and leaves the folder behind.
                    Dim lcTempDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
                    If Not Directory.Exists(lcTempDir) Then
                        Directory.CreateDirectory(lcTempDir)
                    End If

                    Dim lcFullPathToFile As String = Path.Combine(lcTempDir, toDocument.__Name & Constants.Point & toDocument.__Type.ToLower)
                    File.WriteAllBytes(lcFullPathToFile, toDocument.__Content)

                    GlobalInstances.Logger.__Write($"{Constants.SavingToDbInfo}{lcFullPathToFile}{Constants.FileSentToMail}", MessageType.Debug)

                    GlobalInstances.Logger.__Write($"{Constants.MessageStartSessionDebug}",
                                                   MessageType.Debug)
                    Dim loTranslator As New Telvanor.Languages.Translator()
                    ' The subject joins the localized KERNEL caption, Constants.SubjectForEmail,
                    ' the rule name and Constants.ForEmail, and the temp file path is passed as
                    ' the third argument.
                    GlobalInstances.MailClient.__SendMail(rule.__Email,
                                                          String.Concat(loTranslator.GetCaption("KERNEL", GlobalInstances.Language),
                                                          Constants.SubjectForEmail, rule.__Name, Constants.ForEmail),
                                                          lcFullPathToFile)
                    Directory.Delete(lcTempDir, True)
                End If
                ' Exit For sits inside the match, so at most one rule acts per document, though
                ' that rule may both write to a folder and send mail.
                Exit For
            End If
        Next

        ' Stored tasks are deleted before the in-memory task and the lock are released.
        DeleteTasks(toDocument)
        UnlockDocument(toDocument)
    End Sub

    ' Удаляем задачи документа
    Private Sub DeleteTasks(toDocument As Reflection.Reflection.Telvanor.BusinessObjects.__document)
        ' Removes the document's tasks in storage by primary key, separately from the in-memory
        ' entry that UnlockDocument removes.
        CType(ObjectFactory.ObjectFactory.CreateObject(Constants.ObjectBusinessModel, Constants.ObjectTasks, Nothing),
              Reflection.Reflection.Telvanor.BusinessObjects.__tasks).__DeleteByDocumentId(toDocument.__Pk_id)
    End Sub

End Class
