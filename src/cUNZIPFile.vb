' Extracts every entry of a zip archive into a target folder using SharpZipLib's ZipInputStream.
' UnZip reads entries one after another. Names ending in "/" become directories, and every other
' entry is streamed to a file. GetEntryPath resolves each entry name under the target folder and
' throws an IOException if the resolved path falls outside it. The password is applied before the
' first entry is read.
Option Strict On
Option Explicit On
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Class cUNZIPFile
    Public Sub UnZip(ByVal filename As String, ByVal targetdir As String, ByVal overwrite As Boolean, Optional ByVal password As String = "")

        Dim zipinput As New ZipInputStream(File.OpenRead(filename))
        Try
        zipinput.Password = password
        Dim fileentry As ICSharpCode.SharpZipLib.Zip.ZipEntry = zipinput.GetNextEntry()

        While Not fileentry Is Nothing
            ' An entry whose name ends in "/" is a directory entry and is handled by the Else
            ' branch.
            If fileentry.Name.LastIndexOf("/") <> (fileentry.Name.Length - 1) Then
                Dim targetPath As String = GetEntryPath(targetdir, fileentry.Name)
                ' IndexOf greater than 0 means the name contains a subfolder, so the parent folder
                ' must exist before the file is created.
                If fileentry.Name.IndexOf("/") > 0 Then
                    Dim entryDir As String = Path.GetDirectoryName(targetPath)
                    If Not Directory.Exists(entryDir) Then
                        Directory.CreateDirectory(entryDir)
                    End If
                End If


                ' Declaring data(2048) gives 2049 elements, so each read fills at most 2049 bytes.
                Dim data(2048) As Byte
                Dim size As Integer = -1

                Dim writer As FileStream

                If overwrite = True Then
                    writer = New FileStream(targetPath, FileMode.Create)
                Else
                    ' CreateNew throws an IOException if the file already exists. That ends the
                    ' whole extraction, and files written earlier stay on disk.
                    writer = New FileStream(targetPath, FileMode.CreateNew)
                End If

                Try
                While True
                    size = zipinput.Read(data, 0, data.Length)
                    If size > 0 Then
                        writer.Write(data, 0, size)
                    Else
                        Exit While
                    End If
                End While
                writer.Flush()
                Finally
                writer.Close()
                End Try

                fileentry = zipinput.GetNextEntry
            Else
                Directory.CreateDirectory(GetEntryPath(targetdir, fileentry.Name))
                fileentry = zipinput.GetNextEntry
            End If
        End While

        Finally
        zipinput.Close()
        End Try
    End Sub

    Private Function GetEntryPath(ByVal targetdir As String, ByVal entryName As String) As String
        ' An empty or null targetdir resolves to the current directory.
        Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(targetdir), ".", targetdir))
        ' The trailing separator keeps the prefix check strict. Without it, a base of C:\out would
        ' also accept C:\out2\x.
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir &= Path.DirectorySeparatorChar
        End If
        ' GetFullPath collapses ".." segments, so an entry named "../x.txt" resolves to the parent
        ' folder and fails the check below.
        Dim fullPath As String = Path.GetFullPath(Path.Combine(baseDir, entryName.Replace("/", "\")))
        If Not fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("The zip entry " & entryName & " lies outside the target folder.")
        End If
        Return fullPath
    End Function
End Class
