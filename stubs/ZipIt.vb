' Stand-in for the zip library the program calls as ZipIt.zipFile: reads, extracts and writes zip
' archives through System.IO.Compression. Entries are indexed from 0.
Imports System.IO
Imports System.IO.Compression

Namespace ZipIt

    Public Class zipFile

        Private zip As ZipArchive

        Public Sub New()
        End Sub

        ' A missing archive opens as one with no entries.
        Public Sub New(ByVal zipPath As String)
            If File.Exists(NativePath(zipPath)) Then zip = New ZipArchive(New FileStream(NativePath(zipPath), FileMode.Open, FileAccess.Read, FileShare.Read), ZipArchiveMode.Read)
        End Sub

        Private Shared Function NativePath(ByVal p As String) As String
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Public Function LocalFilesCount() As Integer
            If zip Is Nothing Then Return 0
            Return zip.Entries.Count
        End Function

        Public Function rFilename(ByVal i As Integer) As String
            Return zip.Entries(i).FullName
        End Function

        Public Sub ZipFileExtractFile(ByVal i As Integer, ByVal outFile As String)
            zip.Entries(i).ExtractToFile(NativePath(outFile), True)
        End Sub

        Public Sub ZipFileCreate(ByVal zipPath As String)
            zip = New ZipArchive(New FileStream(NativePath(zipPath), FileMode.Create), ZipArchiveMode.Create)
        End Sub

        Public Sub ZipFileAddFile(ByVal folder As String, ByVal fileName As String)
            Using src As New FileStream(NativePath(folder & "\" & fileName), FileMode.Open, FileAccess.Read, FileShare.ReadWrite), dst As Stream = zip.CreateEntry(fileName).Open()
                src.CopyTo(dst)
            End Using
        End Sub

        Public Sub ZipFileClose()
            If zip IsNot Nothing Then zip.Dispose()
            zip = Nothing
        End Sub

    End Class

End Namespace
