' Paper source choices with fixed values 15, 1, 2 and 8, not in sequence.
Namespace Enums
Public Enum PrintPaperSource
    Automaticky = 15
    HorniPodavac = 1
    DolniPodavac = 2
    Traktor = 8
End Enum
End Namespace
