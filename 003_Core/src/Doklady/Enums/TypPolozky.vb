' Item type codes with gaps in the numbering; note that ASTZaloha_Prijem is 10 and ASTZaloha_Vydej
' is 9.
Namespace Doklady.Enums
Public Enum TypPolozky
    Zbozi = 1
    Sluzba = 2
    Majetek = 3
    Spotreba = 4
    Material = 5

    Ostatni = 7

    ASTZaloha_Prijem = 10
    ASTZaloha_Vydej = 9

    Cenina = 12
    Sleva = 15

    Korekce = 999

    ZalohovaPlatba = 21

    VyrobekJednoduchy = 30
    Vyrobek = 31

End Enum
End Namespace
