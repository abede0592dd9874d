' Stand-in for the SevenZipExtractor library (not served): the members its callers use, handed on to
' SharpCompress, which finds the archive format from the stream itself.
Imports System.IO
Imports SharpCompress.Archives
Imports SharpCompress.Common

Namespace SevenZipExtractor
    Public Enum SevenZipFormat
        Zip
        SevenZip
        Arj
        Cab
        GZip
        Iso
        Tar
        Rar
        APM
        BZip2
        Chm
        Deb
        Dmg
        Xar
        Wim
        Rpm
        Lzh
    End Enum

    Public Class ArchiveFile
        Implements IDisposable

        Private ReadOnly _archive As IArchive

        Public Sub New(toStream As Stream, toFormat As SevenZipFormat)
            _archive = ArchiveFactory.Open(toStream)
        End Sub

        Public ReadOnly Property Entries As List(Of IArchiveEntry)
            Get
                Return _archive.Entries.Where(Function(e) Not e.IsDirectory).ToList()
            End Get
        End Property

        Public Sub Extract(tcOutputFolder As String, Optional tlOverwrite As Boolean = False)
            Directory.CreateDirectory(tcOutputFolder)
            For Each loEntry In Entries
                loEntry.WriteToDirectory(tcOutputFolder, New ExtractionOptions With {.ExtractFullPath = True, .Overwrite = tlOverwrite})
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _archive.Dispose()
        End Sub
    End Class
End Namespace
