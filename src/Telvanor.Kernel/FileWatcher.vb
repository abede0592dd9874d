' Watches the configured input directory and its subdirectories for new files, and hands each file
' that passes the type check to the document queue on a background task.
Imports System.IO

Public Class FileWatcher
    Private WithEvents _FileWatcher As FileSystemWatcher

    Sub New()
        _FileWatcher = New FileSystemWatcher
        Me._FileWatcher.BeginInit()
        Me._FileWatcher.Path = GlobalInstances.Configurator.InputDirectory
        Me._FileWatcher.IncludeSubdirectories = True
        Me._FileWatcher.EnableRaisingEvents = True
        Me._FileWatcher.EndInit()
    End Sub

    Private Sub FileSystemWatcherDelegates(sender As Object, e As FileSystemEventArgs) Handles _FileWatcher.Created
        ' Only Created events reach this handler, and the file check and queueing run on a
        ' separate task.
        Dim loTask As Task = New Task(Sub()
                                          If FileTypeChecker.CanProceedFile(e.FullPath) Then
                                              FileExecutor.AddDocumentToQueue(e.FullPath, "0", False, "0")
                                          End If
                                      End Sub)
        loTask.Start()
    End Sub
End Class
