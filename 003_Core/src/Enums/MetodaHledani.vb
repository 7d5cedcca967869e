' String search mode: match at the start, at the end, anywhere, or the exact value.
Namespace Enums
Public Enum MetodaHledani
    ZacatekPole = 1

    KonecPole = 2

    Kdekoli = 3

    PresnaHodnota = 4
End Enum
End Namespace
