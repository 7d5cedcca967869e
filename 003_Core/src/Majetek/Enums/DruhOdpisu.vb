' Two depreciation methods: accelerated (1) and straight-line (2).
Namespace Majetek.Enums
Public Enum DruhOdpisu
    Zrychleny = 1
    Rovnomerny = 2
End Enum
End Namespace
