' Pairs an entry's numeric ID with its ObjectTypes kind, so that equal IDs of different kinds can
' be told apart.
Imports Core.IO.Files.Enums

Namespace IO.Files.Structures
Public Structure ObjectInfo
    Public ID As Int32
    Public Typ As ObjectTypes
End Structure
End Namespace
