' Export scope choice: everything (1) or a selection (2).
Namespace Enums
Public Enum ExportVyber
    Vse = 1
    Vyber = 2
End Enum
End Namespace
