' Extracts the entries of a zip archive into a folder, reading the archive as one forward stream
' with SharpZipLib's ZipInputStream. Uncompress walks the entries in order and passes each name to
' EntryPath, which returns a full path only when the entry stays inside the extract folder;
' entries that would land outside are skipped. Errors are reported in a message box rather than
' thrown.
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.IO
Public Class Ziplib

    Public Shared Sub Uncompress(ByVal zipFilename As String, ByVal ExtractDir As String)
        Try
            Dim intCounter As Integer
            intCounter = 1
            Dim fs As FileStream = Nothing

            ' The archive is read forward only; each Read call below returns data for the current
            ' entry until that entry is exhausted.
            Dim ZipStreamMain As ZipInputStream = New ZipInputStream(New FileStream(zipFilename, FileMode.Open, FileAccess.Read))
            Dim ZipEntryMain As ZipEntry

            ZipEntryMain = ZipStreamMain.GetNextEntry
            Directory.CreateDirectory(ExtractDir)

            Do Until ZipEntryMain Is Nothing
                Dim TargetPath As String = EntryPath(ExtractDir, ZipEntryMain.Name)
                If TargetPath Is Nothing Then
                    ' Entry resolves outside the extract directory; skip it
                ElseIf ZipEntryMain.IsDirectory = True Then
                    ' This is a Directory in zip
                    ' Create Directory for each directory zip entry
                    Directory.CreateDirectory(TargetPath)
                Else
                    If Not Directory.Exists(System.IO.Path.GetDirectoryName(TargetPath)) Then
                        Directory.CreateDirectory(System.IO.Path.GetDirectoryName(TargetPath))

                    End If
                    ' FileMode.Create overwrites any existing file with the same path.
                    fs = New FileStream(TargetPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)       'Create the file
                    Dim size As Integer 'Read data into bin
                    ' VB array bounds are inclusive, so this buffer holds 4097 bytes, though each
                    ' read fills at most 4096.
                    Dim bin(4096) As Byte
                    size = ZipStreamMain.Read(bin, 0, 4096)

                    Do Until size < 1
                        fs.Write(bin, 0, size)
                        ' Write data from bin into file until there is no more data to write out.
                        size = ZipStreamMain.Read(bin, 0, 4096)

                    Loop
                    fs.Close()
                End If
                ' A failure while reading the next entry header ends the loop quietly and keeps
                ' everything already extracted.
                Try
                    ZipEntryMain = ZipStreamMain.GetNextEntry
                Catch ex As Exception
                    ZipEntryMain = Nothing
                End Try
            Loop

            If Not ZipStreamMain Is Nothing Then
                ZipStreamMain.Close()
                ZipStreamMain.Dispose()
            End If
            If Not fs Is Nothing Then
                fs.Close()
                fs.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' GetFullPath resolves .. segments, so the check uses the real destination, compared
    ''' case-insensitively. With ExtractDir C:\out, entry maps/a.txt gives C:\out\maps\a.txt, which
    ''' is returned. Entry ..\x.txt gives C:\x.txt, fails both tests and returns Nothing. Adding the
    ''' separator to baseDir stops C:\out2\a from passing as a path under C:\out.
    ''' </summary>
    Private Shared Function EntryPath(ByVal ExtractDir As String, ByVal EntryName As String) As String
        Dim baseDir As String = Path.GetFullPath(ExtractDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        Dim target As String = Path.GetFullPath(ExtractDir & "\" & EntryName)
        Dim trimmed As String = target.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        If String.Equals(trimmed, baseDir, StringComparison.OrdinalIgnoreCase) OrElse
           target.StartsWith(baseDir & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
            Return target
        End If
        Return Nothing
    End Function


End Class
