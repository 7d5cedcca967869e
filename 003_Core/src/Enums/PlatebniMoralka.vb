' Four-step payment behaviour rating where 1 is best and 4 is worst.
Namespace Enums
Public Enum PlatebniMoralka
    Vyborna = 1
    Dobra = 2
    Prumerna = 3
    Spatna = 4
End Enum
End Namespace
