' Same 1/2 cash-versus-transfer split as Doklady.Enums.FormaUhrady, under different member names.
Namespace Enums
Public Enum FormyUhrady
    Uhrada_Hotove = 1
    Uhrada_Prevodem = 2
End Enum
End Namespace
