' Keeps one module-level late-bound object, which stays Nothing until a caller assigns it.
Imports Core.NETCore.Communicator

Namespace NETCore.Prevodniky

Public Module IxlezaInterfaceClass_Cross
    Public iInterfaceClass As Object = Nothing
End Module

End Namespace
