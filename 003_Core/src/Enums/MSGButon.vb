' Button set for a message: close only (1) or yes/no (2).
Namespace Enums
Public Enum MSGButon
    Zavrit = 1
    AnoNe = 2
End Enum
End Namespace
