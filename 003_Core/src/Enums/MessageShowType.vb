' Chooses between showing a message box (1) and raising a text event (2); -1 means unset.
Namespace [Global].Enums
Public Enum MessageShowType
    _NA = -1
    _ViewMsgBox = 1
    _RaiseTextEvent = 2
End Enum
End Namespace
