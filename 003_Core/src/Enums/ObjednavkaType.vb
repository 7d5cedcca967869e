Namespace Enums
''' <summary>
''' Used by its callers (NETCore.Sklad.SkladoveKarty.Skupina): OBJEDNAVKY.ID_Typ, as the order classes
''' write it (customer orders 1, supplier orders 2).
''' </summary>
Public Enum ObjednavkaType
    Type_Vydejka = 1
    Type_Nakup = 2
End Enum
End Namespace
