' Settlement state where 0, not 1, means paid and -1 means not set.
Namespace Doklady.Enums
Public Enum StavUhrady
    _NA = -1
    Uhrazeno = 0
    Pohledavka = 1
    Zavazek = 2
End Enum
End Namespace
