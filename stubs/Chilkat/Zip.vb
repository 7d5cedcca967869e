' Stand-in for Chilkat.Zip (outside code): NewZip/AppendOneFileOrDir/WriteZipAndClose and OpenZip/Unzip on
' System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace Chilkat

    Public Class Zip
        Implements IDisposable

        Public Property FileName As String = ""
        Private ReadOnly mToAdd As New List(Of String)

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return True
        End Function

        ''' <summary>Starts a new (empty) archive that WriteZipAndClose writes to zipPath.</summary>
        Public Function NewZip(ByVal zipPath As String) As Boolean
            FileName = zipPath
            mToAdd.Clear()
            Return True
        End Function

        Public Function AppendOneFileOrDir(ByVal path As String) As Boolean
            If Not File.Exists(path) AndAlso Not Directory.Exists(path) Then Return False
            mToAdd.Add(path)
            Return True
        End Function

        ''' <summary>
        ''' Returns True once written; an I/O failure throws here instead of returning False as
        ''' Chilkat does.
        ''' </summary>
        Public Function WriteZipAndClose() As Boolean
            If File.Exists(FileName) Then File.Delete(FileName)
            Using archive = ZipFile.Open(FileName, ZipArchiveMode.Create)
                For Each p In mToAdd
                    If File.Exists(p) Then
                        archive.CreateEntryFromFile(p, Path.GetFileName(p))
                    Else
                        Dim root = Path.GetFileName(p.TrimEnd(Path.DirectorySeparatorChar, "/"c, "\"c))
                        For Each f In Directory.GetFiles(p, "*", SearchOption.AllDirectories)
                            archive.CreateEntryFromFile(f, root & "/" & f.Substring(p.Length).TrimStart(Path.DirectorySeparatorChar, "/"c, "\"c).Replace("\", "/"))
                        Next
                    End If
                Next
            End Using
            mToAdd.Clear()
            Return True
        End Function

        ''' <summary>
        ''' Only checks that the file exists; Chilkat's OpenZip also reads the archive and returns
        ''' False for a file that is not a zip.
        ''' </summary>
        Public Function OpenZip(ByVal zipPath As String) As Boolean
            If Not File.Exists(zipPath) Then Return False
            FileName = zipPath
            Return True
        End Function

        ''' <summary>Extracts every entry under dirPath (overwriting); returns the count of files, -1 on failure.</summary>
        Public Function Unzip(ByVal dirPath As String) As Integer
            Try
                Dim n = 0
                Directory.CreateDirectory(dirPath)
                Using archive = ZipFile.OpenRead(FileName)
                    For Each e In archive.Entries
                        Dim target = Path.Combine(dirPath, e.FullName.Replace("/", Path.DirectorySeparatorChar.ToString()))
                        If e.Name = "" Then
                            Directory.CreateDirectory(target)
                            Continue For
                        End If
                        Directory.CreateDirectory(Path.GetDirectoryName(target))
                        e.ExtractToFile(target, True)
                        n += 1
                    Next
                End Using
                Return n
            Catch
                Return -1
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mToAdd.Clear()
        End Sub
    End Class

End Namespace
