' Three system states: online (1), locked (2) and offline (3).
Namespace Enums
Public Enum SystemState
    SystemOnline = 1
    SystemLocked = 2
    SystemOffline = 3
End Enum
End Namespace
