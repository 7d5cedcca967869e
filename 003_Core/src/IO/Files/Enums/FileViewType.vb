' Two file view modes, standard (1) and context (2).
Namespace IO.Files.Enums
Public Enum FileViewType
    Standart = 1
    Context = 2
End Enum
End Namespace
