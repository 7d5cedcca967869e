Imports System.IO
Imports Chilkat

''' <summary>
''' EncryptXMLSetting and DecryptXMLSetting both read the read-only settings below, so a file
''' written by one can be read by the other only while these values stay the same.
''' </summary>
Public Module CryptoGraphy

    Public ReadOnly Property UnlockStringCrypt() As String
        Get
            Return "CHILKAT_UNLOCK_CODE_PLACEHOLDER"
        End Get
    End Property

    Private iXMLCryptAlgorithm As String = "aes"
    Public ReadOnly Property XMLCryptAlgorithm() As String
        Get
            Return iXMLCryptAlgorithm
        End Get
    End Property

    Private iXMLCiphermode As String = "cbc"
    Public ReadOnly Property XMLCiphermode() As String
        Get
            Return iXMLCiphermode
        End Get
    End Property

    ''' <summary>
    ''' CInt parses the literal, giving the integer 128.
    ''' </summary>
    Private iXMLKeyLenght As Integer = CInt("128")
    Public ReadOnly Property XMLKeyLenght() As Integer
        Get
            Return iXMLKeyLenght
        End Get
    End Property

    Private iXMLPaddingScheme As Integer = 0
    Public ReadOnly Property XMLPaddingScheme() As Integer
        Get
            Return iXMLPaddingScheme
        End Get
    End Property

    ''' <summary>
    ''' Key and IV strings are read as hex, so two characters make one byte: the 32-character IV
    ''' gives 16 bytes and the 64-character key gives 32.
    ''' </summary>
    Private iXMLEncodingMode As String = "hex"
    Public ReadOnly Property XMLEncodingMode() As String
        Get
            Return iXMLEncodingMode
        End Get
    End Property

    ''' <summary>
    ''' The XML is parsed and saved into memory before encryption, so the file holds the bytes
    ''' XmlDocument.Save produces, not the caller's exact string. The key and IV must be hex
    ''' strings.
    ''' </summary>
    Public Sub EncryptXMLSetting(ByVal xmldata As String, ByVal file As String, ByVal Key As String, ByVal IV As String)
        Dim msXml As New MemoryStream
        Dim document As New Xml.XmlDocument()
        ' LoadXml throws on malformed XML, so in that case no file is created.
        document.LoadXml(xmldata)
        document.Save(msXml)

        Dim crypt As New Chilkat.Crypt2
        crypt.CryptAlgorithm = XMLCryptAlgorithm
        crypt.CipherMode = XMLCiphermode
        crypt.KeyLength = XMLKeyLenght
        crypt.PaddingScheme = XMLPaddingScheme
        crypt.SetEncodedIV(IV, XMLEncodingMode)
        crypt.SetEncodedKey(Key, XMLEncodingMode)
        crypt.UnlockComponent(UnlockStringCrypt)

        Dim encryptedBytes() As Byte = crypt.EncryptBytes(msXml.ToArray)


        Dim oFileStream As System.IO.FileStream
        ' FileMode.Create replaces any existing file at this path.
        oFileStream = New System.IO.FileStream(file, System.IO.FileMode.Create)
        oFileStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        oFileStream.Close()
    End Sub

    ''' <summary>
    ''' Two-argument form used by 001's connection-file editor: encrypts with the fixed key and IV
    ''' that DecryptXMLSetting uses, so the file decrypts with what wrote it.
    ''' </summary>
    Public Sub EncryptXMLSetting(ByVal xmldata As String, ByVal file As String)
        EncryptXMLSetting(xmldata, file, "000102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F", "000102030405060708090A0B0C0D0E0F")
    End Sub

    ''' <summary>
    ''' Decrypts a whole file with the fixed key and IV, parses the plaintext as XML and returns its
    ''' InnerXml. A missing file, a different key, bad padding and invalid XML all end in the same
    ''' empty string.
    ''' </summary>
    Public Function DecryptXMLSetting(ByVal File As String) As String
        Try
            Dim crypt As New Chilkat.Crypt2
            crypt.CryptAlgorithm = XMLCryptAlgorithm
            crypt.CipherMode = XMLCiphermode
            crypt.KeyLength = XMLKeyLenght
            crypt.PaddingScheme = XMLPaddingScheme
            crypt.SetEncodedIV("000102030405060708090A0B0C0D0E0F", XMLEncodingMode)
            crypt.SetEncodedKey("000102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F", XMLEncodingMode)
            crypt.UnlockComponent(UnlockStringCrypt)

            Dim document As New Xml.XmlDocument()
            ' The whole file is read into memory. Loading the XML from a stream of decrypted bytes
            ' lets XmlDocument detect the encoding that Save wrote.
            Dim Str As New MemoryStream(crypt.DecryptBytes(System.IO.File.ReadAllBytes(File)))
            document.Load(Str)
            Return document.InnerXml
        Catch
            Return ""
        End Try
    End Function

End Module
