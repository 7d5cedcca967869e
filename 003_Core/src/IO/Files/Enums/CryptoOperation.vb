' Direction flag for a crypto call: encrypt (1) or decrypt (2).
Namespace IO.Files.Enums
Public Enum CryptoOperation
    Encrypt = 1
    Decrypt = 2
End Enum
End Namespace
