' Payment method codes 1 to 6, with _neni = -1 as the unset value.
Namespace Doklady.Enums
Public Enum ZpusobPlatby
    _neni = -1
    Hotove = 1
    Prevodem = 2
    Kartou = 3
    Predem = 4
    Poukazkou = 5
    Dobirkou = 6
End Enum
End Namespace
