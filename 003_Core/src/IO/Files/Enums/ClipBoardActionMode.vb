' Distinguishes a copy (1) clipboard action from a cut (2).
Namespace IO.Files.Enums
Public Enum ClipBoardActionMode
    Copy = 1
    Cut = 2
End Enum
End Namespace
