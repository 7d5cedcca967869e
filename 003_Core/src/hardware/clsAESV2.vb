' Used by its caller (hardware/SerialPortCtecka: the card reader's settings file): AES text
' encryption with a pass phrase. The key is the first KeySize bits of SHA-256 of the pass phrase, the
' IV the MD5 of it; the cipher text is Base64 (AES-CBC, PKCS7).
Imports System.Security.Cryptography
Imports System.Text

Namespace hardware

    Public Class clsAESV2

        Public Enum KeySize As Integer
            Bits128 = 128
            Bits192 = 192
            Bits256 = 256
        End Enum

        Private ReadOnly iKey As Byte()
        Private ReadOnly iIV As Byte()

        Public Sub New(ByVal Size As KeySize, ByVal PassPhrase As String)
            Using sha As SHA256 = SHA256.Create(), md5 As MD5 = MD5.Create()
                Dim h = sha.ComputeHash(Encoding.UTF8.GetBytes(PassPhrase & ""))
                iKey = New Byte(CInt(Size) \ 8 - 1) {}
                Array.Copy(h, iKey, iKey.Length)
                iIV = md5.ComputeHash(Encoding.UTF8.GetBytes(PassPhrase & ""))
            End Using
        End Sub

        Public Function Encrypt(ByVal PlainText As String) As String
            Using aes As Aes = Aes.Create()
                aes.Key = iKey
                aes.IV = iIV
                Using t = aes.CreateEncryptor()
                    Dim b = Encoding.UTF8.GetBytes(PlainText & "")
                    Return Convert.ToBase64String(t.TransformFinalBlock(b, 0, b.Length))
                End Using
            End Using
        End Function

        ''' <summary>Throws FormatException/CryptographicException for text that was not made by Encrypt
        ''' with the same pass phrase.</summary>
        Public Function Decrypt(ByVal CipherText As String) As String
            Using aes As Aes = Aes.Create()
                aes.Key = iKey
                aes.IV = iIV
                Using t = aes.CreateDecryptor()
                    Dim b = Convert.FromBase64String(CipherText & "")
                    Return Encoding.UTF8.GetString(t.TransformFinalBlock(b, 0, b.Length))
                End Using
            End Using
        End Function

    End Class

End Namespace
