' Four ordered priority levels; with no explicit values they run from 0 to 3.
Namespace [Global].Enums
Public Enum Priority
    Low
    Middle
    High
    Critical
End Enum
End Namespace
