' Purchase price source: invoice (1), price list (2), or none (9).
Namespace Enums
Public Enum TypNakupniCeny
    zFaktury = 1
    zCeniku = 2
    Neni = 9
End Enum
End Namespace
