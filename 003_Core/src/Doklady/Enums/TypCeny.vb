' Price basis flag where 0 includes VAT and 1 excludes it.
Namespace Doklady.Enums
Public Enum TypCeny
    VcetneDPH = 0
    BezDPH = 1
End Enum
End Namespace
