' Stand-in for Chilkat.Crypt2 (outside code): the members the parts call, doing real
' symmetric encryption with System.Security.Cryptography.
Imports System.Security.Cryptography

Namespace Chilkat

    Public Class Crypt2
        Public Property CryptAlgorithm As String = "aes"
        Public Property CipherMode As String = "cbc"
        Public Property KeyLength As Integer = 128
        ' 0 = PKCS#5/#7 padding
        Public Property PaddingScheme As Integer = 0

        Private mKey As Byte() = New Byte() {}
        Private mIV As Byte() = New Byte() {}

        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return True
        End Function

        Public Sub SetEncodedKey(ByVal key As String, ByVal encoding As String)
            mKey = Decode(key, encoding)
        End Sub

        Public Sub SetEncodedIV(ByVal iv As String, ByVal encoding As String)
            mIV = Decode(iv, encoding)
        End Sub

        Public Function EncryptBytes(ByVal data As Byte()) As Byte()
            Using alg = CreateAlgorithm(), t = alg.CreateEncryptor()
                Return t.TransformFinalBlock(data, 0, data.Length)
            End Using
        End Function

        Public Function DecryptBytes(ByVal data As Byte()) As Byte()
            Using alg = CreateAlgorithm(), t = alg.CreateDecryptor()
                Return t.TransformFinalBlock(data, 0, data.Length)
            End Using
        End Function

        Private Function CreateAlgorithm() As SymmetricAlgorithm
            ' AES is always used here, because CryptAlgorithm is never read; Chilkat also offers
            ' other ciphers such as 3DES and Blowfish.
            Dim alg As SymmetricAlgorithm = Aes.Create()
            Dim keyBytes = KeyLength \ 8
            Dim k(keyBytes - 1) As Byte
            Array.Copy(mKey, k, Math.Min(mKey.Length, keyBytes))
            alg.KeySize = KeyLength
            alg.Key = k
            Dim v(alg.BlockSize \ 8 - 1) As Byte
            Array.Copy(mIV, v, Math.Min(mIV.Length, v.Length))
            alg.IV = v
            ' Any mode but ecb becomes CBC, and any nonzero PaddingScheme becomes zero padding,
            ' though Chilkat supports further modes and padding schemes.
            alg.Mode = If(String.Equals(CipherMode, "ecb", StringComparison.OrdinalIgnoreCase), System.Security.Cryptography.CipherMode.ECB, System.Security.Cryptography.CipherMode.CBC)
            alg.Padding = If(PaddingScheme = 0, PaddingMode.PKCS7, PaddingMode.Zeros)
            Return alg
        End Function

        Private Shared Function Decode(ByVal s As String, ByVal encoding As String) As Byte()
            If String.Equals(encoding, "base64", StringComparison.OrdinalIgnoreCase) Then Return Convert.FromBase64String(s)
            Dim b(s.Length \ 2 - 1) As Byte
            For i = 0 To b.Length - 1
                b(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
            Next
            Return b
        End Function
    End Class

End Namespace
