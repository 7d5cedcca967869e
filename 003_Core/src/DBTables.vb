''' <summary>
''' Numbers database tables from 0 upward, with neni = -1 as the value outside that range.
''' </summary>
Public Enum DBTables
    neni = -1
    MAJETEK = 0
    MAJETEK_Likvidace = 1
    DOKLADY = 2
    REKLAMACE = 3
    SYSTEM_Kontakty_CislaUctu = 4
    BANKA_Prikazy = 5
End Enum
