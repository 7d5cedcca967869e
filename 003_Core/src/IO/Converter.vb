' Moves binary data between files, byte arrays and MemoryStreams. The file readers open the file
' read-only and read its whole length in one call. ByteToFile creates or overwrites the
' destination and writes it byte by byte. StreamToByte reads from the stream's current position
' and then closes the stream it was given, so the caller can't use that stream afterwards.
Imports System.IO

Namespace IO
Public Class Converter
    ''' <summary>
    ''' Convert file to Stream
    ''' </summary>
    ''' <param name="File">Filename to Convert</param>
    ''' <returns>MemoryStream</returns>
    Public Shared Function FileToStream(ByVal File As String) As MemoryStream
        Dim ByteData() As Byte
        Dim stream As System.IO.FileStream = New System.IO.FileStream(File, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(stream)
        ByteData = reader.ReadBytes(stream.Length)
        ' The MemoryStream wraps the byte array, so it stays readable after the file and reader
        ' are closed, and it starts at position 0.
        Dim target As New MemoryStream(ByteData)
        reader.Close()
        stream.Close()
        Return target
    End Function

    Public Shared Function FileToByte(ByVal File As String) As Byte()
        Dim ByteData() As Byte
        Dim stream As System.IO.FileStream = New System.IO.FileStream(File, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(stream)
        ByteData = reader.ReadBytes(stream.Length)
        reader.Close()
        stream.Close()
        Return ByteData
    End Function

    Public Shared Function ByteToFile(ByVal Data() As Byte, ByVal Destination As String) As String

        Dim fsStream As New FileStream(Destination, System.IO.FileMode.Create)
        Dim lenghtData As Integer = Data.Length
        Dim lastProcent As Integer = 0
        Dim i As Integer
        Dim Percent As Integer
        For i = 0 To (Data.Length - 1)
            fsStream.WriteByte(Data(i))
            Percent = Val(50 / Data.Length * i)
            If lastProcent <> Percent Then
                lastProcent = Percent
            End If
        Next
        fsStream.Close()
        fsStream.Dispose()
        Return Destination

    End Function

    Public Shared Function ByteToStream(ByVal Data() As Byte) As MemoryStream
        ' MemoryStream uses Data as its backing store without copying, so later changes to the
        ' array show through the stream.
        Dim target As New MemoryStream(Data)

        Return target
    End Function
    Public Shared Function StreamToByte(ByVal Data As MemoryStream) As Byte()
        Dim m As MemoryStream = Data
        Dim reader As System.IO.BinaryReader = New System.IO.BinaryReader(m)
        ' Reads from the current Position to the end. If the caller left Position at the end after
        ' writing, the result is an empty array.
        Dim ByteData() As Byte = reader.ReadBytes(m.Length)
        reader.Close()
        m.Close()
        Return ByteData
    End Function

End Class
End Namespace
