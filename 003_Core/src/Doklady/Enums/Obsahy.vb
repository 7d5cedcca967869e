' Content kinds for a document, with -1 marking an empty one.
Namespace Doklady.Enums
Public Enum Obsahy
    Zbozi = 1
    SmisenyObsah = 2
    Jine = 3
    PrazdnyDoklad = -1
End Enum
End Namespace
