' Document direction codes; Interni jumps to 8, and -1 marks not set.
Namespace Doklady.Enums
Public Enum Typy
    NA_ = -1
    Prijaty = 1
    Vydany = 2
    Neutralni = 3
    Interni = 8
End Enum
End Namespace
