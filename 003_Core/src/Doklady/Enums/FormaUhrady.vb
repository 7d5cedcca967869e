' Two payment forms, cash (1) and transfer (2).
Namespace Doklady.Enums
Public Enum FormaUhrady
    Hotove = 1
    Prevodem = 2
End Enum
End Namespace
