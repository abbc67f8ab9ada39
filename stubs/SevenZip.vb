Imports System.IO
Imports System.IO.Compression

' Stand-in for SevenZipSharp (namespace SevenZip), which NuGet does not serve here: only the members
' that the save backups call, archiving for real through the framework's ZIP support.
Namespace SevenZip
    Public Class SevenZipCompressor
        Public Sub CompressDirectory(ByVal directory As String, ByVal archiveName As String)
            If File.Exists(archiveName) Then File.Delete(archiveName)
            ZipFile.CreateFromDirectory(directory, archiveName)
        End Sub
    End Class

    Public Class SevenZipExtractor
        Private ReadOnly Archive As String

        Public Sub New(ByVal archiveFullName As String)
            Archive = archiveFullName
        End Sub

        ''' <summary>
        ''' Puts every file of the archive under the folder, overwriting.
        ''' </summary>
        Public Sub ExtractArchive(ByVal directory As String)
            Using Zip As ZipArchive = ZipFile.OpenRead(Archive)
                For Each Entry As ZipArchiveEntry In Zip.Entries
                    Dim Target As String = Path.Combine(directory, Entry.FullName)
                    IO.Directory.CreateDirectory(Path.GetDirectoryName(Target))
                    If Entry.Name <> "" Then Entry.ExtractToFile(Target, True)
                Next
            End Using
        End Sub
    End Class
End Namespace
