Imports System.Security.Cryptography
Imports System.Text

Namespace NETCore.Cryptography
Public Class Crypto

    ''' <summary>
    ''' Encrypt and Decrypt share these two instances, and each call sets DES.Key and DES.Mode again
    ''' before using DES, so neither method depends on what the other one left behind.
    ''' </summary>
    Private Shared DES As New TripleDESCryptoServiceProvider
    Private Shared MD5 As New MD5CryptoServiceProvider


    ''' <summary>
    ''' Characters outside ASCII become '?' before hashing. The 16-byte MD5 digest is a valid
    ''' two-key TripleDES key, so any key string can be used.
    ''' </summary>
    Public Shared Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
    End Function

    Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim Buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
        ' TransformFinalBlock pads the data to whole 8-byte blocks. For example, a 5-character
        ' input becomes 8 bytes, which Base64 turns into 12 characters.
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

    Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
        Try
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            Dim Buffer As Byte() = Convert.FromBase64String(encryptedString)
            Return ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch
            Return ""
        End Try
    End Function

End Class
End Namespace
