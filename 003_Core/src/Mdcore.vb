''' <summary>
''' Holds shared global state: the current system state and a CoreOld instance.
''' </summary>
Public Module MdCore
    Public SystemState As Enums.SystemState
    Public df As New CoreOld
End Module
