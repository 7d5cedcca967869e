Imports System.Security.Cryptography
Namespace NETCore.Licencing
Public Class LicenceCrypthing

    ''' <summary>
    ''' Pads the key with spaces up to the smallest legal TripleDES size that fits it, then
    ''' ASCII-encodes it. TripleDES allows 128 to 192 bits in steps of 64. A 10-character key is 80
    ''' bits, which is within 128, so it is padded to 16 characters. A 20-character key is 160 bits,
    ''' so the loop raises the size to 192 and pads it to 24 characters.
    ''' </summary>
    Private Shared Function GetLegalKey(ByVal Key As String) As Byte()
        Dim Provider As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
        If Provider.LegalKeySizes.Length > 0 Then
            ' Adjust the size of the key
            Dim lessSize As Integer = 0, moreSize As Integer = Provider.LegalKeySizes(0).MinSize

            While (Key.Length * 8 > moreSize)
                lessSize = moreSize
                moreSize += Provider.LegalKeySizes(0).SkipSize
            End While
            Key = Key.PadRight(moreSize \ 8, " ")
        End If
        Return System.Text.ASCIIEncoding.ASCII.GetBytes(Key)
    End Function

    Public Shared Function Encrypt(ByVal input() As Byte, ByVal Key As String) As Byte()
        Dim Provider As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()

        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()
        ' The same derived bytes serve as both key and IV, so Decrypt rebuilds both from nothing
        ' more than the same key string.
        Dim encStream As CryptoStream = New CryptoStream(ms, Provider.CreateEncryptor(GetLegalKey(Key), GetLegalKey(Key)), CryptoStreamMode.Write)
        encStream.Write(input, 0, input.Length)
        ' Writes the final padded block; without this call, the last partial block would be
        ' missing from ms.
        encStream.FlushFinalBlock()
        ' Read the encrypted bytes from the memory stream
        ms.Position = 0
        ' VB arrays are declared by upper bound, so Length - 1 gives exactly Length bytes.
        Dim result(ms.Length - 1) As Byte
        ms.Read(result, 0, result.Length)
        ms.Close()
        encStream.Close()

        Return result
    End Function

    ''' <summary>
    ''' Mirrors Encrypt with a decryptor built from the same key string. FlushFinalBlock here
    ''' removes the padding that Encrypt added.
    ''' </summary>
    Public Shared Function Decrypt(ByVal input() As Byte, ByVal Key As String) As Byte()

        Dim Provider As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()

        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()
        Dim encStream As CryptoStream = New CryptoStream(ms, Provider.CreateDecryptor(GetLegalKey(Key), GetLegalKey(Key)), CryptoStreamMode.Write)
        encStream.Write(input, 0, input.Length)
        encStream.FlushFinalBlock()
        ' Read the decrypted bytes from the memory stream
        ms.Position = 0
        Dim result(ms.Length - 1) As Byte
        ms.Read(result, 0, result.Length)
        ms.Close()
        encStream.Close()

        Return result
    End Function


End Class
End Namespace
