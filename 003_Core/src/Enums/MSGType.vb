' Five message kinds, from information to error, numbered 1 to 5.
Namespace Enums
Public Enum MSGType
    Informace = 1
    Vystraha = 2
    Varovani = 3
    Otazka = 4
    Chyba = 5
End Enum
End Namespace
