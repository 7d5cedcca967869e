' Picks a cipher, numbered 1 to 4: Rijndael/AES, RC2, TripleDES, or a crypto-service DES.
Namespace IO.Files.Enums
Public Enum CryptoAlgorithm
    AES_Rijndael = 1
    DES_RC2 = 2
    DES_TripleDES = 3
    DES_CryptoService = 4
End Enum
End Namespace
