' Tri-state switch: -1 defers to a default, 1 means on and 2 means off.
Namespace Enums
Public Enum PrinterUseTCPServer
    uDefault = -1
    uTrue = 1
    uFalse = 2
End Enum
End Namespace
