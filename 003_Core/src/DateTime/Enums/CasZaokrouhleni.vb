' Five time-rounding modes numbered 1 to 5, with no unset value.
Namespace DateTime.Enums
Public Enum CasZaokrouhleni
    Nezaokrouhlovat = 1
    VzdyNahoru = 2
    Vzdydolu = 3
    ZaokrouhlitNaZacatekSmeny = 4
    ZaokrouhlitNaKonecSmeny = 5
End Enum
End Namespace
