' Keeps one public Object field, initially Nothing, reachable throughout the assembly.
Namespace NETCore.PohledavkyBaliky
Module IxlezaInterfaceClass_BalikPohledavek
    Public iInterfaceClass As Object = Nothing
End Module
End Namespace
