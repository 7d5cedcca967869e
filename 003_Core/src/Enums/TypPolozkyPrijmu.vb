' Receipt item kinds using the same numbers as TypPolozky, 1-5 and 7, prefixed io_.
Namespace Enums
Public Enum TypPolozkyPrijmu
    io_Zbozi = 1
    io_Sluzba = 2
    io_Majetek = 3
    io_Spotreba = 4
    io_Material = 5
    io_Ostatni = 7
End Enum
End Namespace
