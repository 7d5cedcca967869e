' Kinds of file-system entry: file, folder or shortcut.
Namespace IO.Files.Enums
Public Enum ObjectTypes
    File = 1
    Folder = 2
    Shortcut = 3
End Enum
End Namespace
