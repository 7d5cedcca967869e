' Stand-in for Scripting.FileSystemObject (Microsoft Scripting Runtime, COM, outside code): the members the
' code calls, on System.IO. The ProgId lets CreateObject("Scripting.FileSystemObject") find it when the
' assembly is registered for COM; the code itself uses New Scripting.FileSystemObject.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ComVisible(True), ProgId("Scripting.FileSystemObject"), Guid("0D43FE01-F093-11CF-8940-00A0C9054228")>
    Public Class FileSystemObject

        ''' <summary>Deletes the file(s) matching fileSpec (wildcards in the name allowed); force also deletes
        ''' read-only files. Throws FileNotFoundException when nothing matches, as the COM object does.</summary>
        Public Sub DeleteFile(ByVal fileSpec As String, Optional ByVal force As Boolean = False)
            Dim dir = Path.GetDirectoryName(fileSpec)
            If String.IsNullOrEmpty(dir) Then dir = "."
            Dim pattern = Path.GetFileName(fileSpec)
            Dim files = If(Directory.Exists(dir), Directory.GetFiles(dir, pattern), New String() {})
            If files.Length = 0 Then Throw New FileNotFoundException("File not found", fileSpec)
            For Each f In files
                Dim a = File.GetAttributes(f)
                If (a And FileAttributes.ReadOnly) <> 0 Then
                    If Not force Then Throw New UnauthorizedAccessException("Permission denied: " & f)
                    File.SetAttributes(f, a And Not FileAttributes.ReadOnly)
                End If
                File.Delete(f)
            Next
        End Sub

        Public Function FileExists(ByVal fileSpec As String) As Boolean
            Return File.Exists(fileSpec)
        End Function

        Public Function FolderExists(ByVal folderSpec As String) As Boolean
            Return Directory.Exists(folderSpec)
        End Function

        Public Sub CopyFile(ByVal source As String, ByVal destination As String, Optional ByVal overWriteFiles As Boolean = True)
            File.Copy(source, destination, overWriteFiles)
        End Sub

        Public Sub DeleteFolder(ByVal folderSpec As String, Optional ByVal force As Boolean = False)
            Directory.Delete(folderSpec, True)
        End Sub
    End Class

End Namespace
