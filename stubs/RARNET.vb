' Stand-in for RARNET (a wrapper of the native unrar library, not in the project): unpacks an
' archive with SharpCompress and raises the wrapper's events for each entry.
Imports SharpCompress.Archives
Imports SharpCompress.Common

Namespace RARNET
    Public Class Decompressor
        Public Class RAREntry
            Public FileName As String, UnpackedSize As Long
        End Class

        Public Enum RarDisposition
            [Continue] = 0
            Cancel = 1
        End Enum

        Private ReadOnly path As String
        Public Event OnUnpack(entry As RAREntry)
        Public Shared Event Unpacking(fTotalFileSize As Long, fUnpacked As Long, ByRef Disposition As RarDisposition)

        Public Sub New(path As String)
            Me.path = path
        End Sub

        ' Unpacks every entry under destPath (keeping folders, overwriting), reporting the bytes done
        ' before each entry; a handler answering Cancel stops the unpacking.
        Public Sub UnPackAll(destPath As String)
            Dim options As New ExtractionOptions With {.ExtractFullPath = True, .Overwrite = True}
            Using archive = ArchiveFactory.Open(path, Nothing)
                Dim total = archive.TotalUncompressSize, done As Long = 0
                For Each entry In archive.Entries.Where(Function(e) Not e.IsDirectory)
                    Dim disposition = RarDisposition.Continue
                    RaiseEvent Unpacking(total, done, disposition)
                    If disposition = RarDisposition.Cancel Then Exit For
                    IArchiveEntryExtensions.WriteToDirectory(entry, destPath, options)
                    done += entry.Size
                    RaiseEvent OnUnpack(New RAREntry With {.FileName = entry.Key, .UnpackedSize = entry.Size})
                Next
            End Using
        End Sub
    End Class
End Namespace
