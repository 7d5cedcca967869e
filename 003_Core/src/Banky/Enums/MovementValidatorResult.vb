' Two-valued check result, OK = 1 and Exist = 2, with no unset value.
Namespace Banky.Enums
Public Enum MovementValidatorResult
    OK = 1
    Exist = 2
End Enum
End Namespace
