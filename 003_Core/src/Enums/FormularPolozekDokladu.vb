' Item form kinds whose values match the first six members of TypPolozky, 1-5 and 7.
Namespace Enums
Public Enum FormularPolozekDokladu
    Zbozi = 1
    Sluzba = 2
    Majetek = 3
    Spotreba = 4
    Material = 5
    Ostatni = 7
End Enum
End Namespace
