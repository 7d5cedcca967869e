' Holds one module-wide late-bound object, which is Nothing until code assigns it.
Namespace NETCore.Sklad
Public Module IxlezaInterfaceClass_Vydejky
    Public iInterfaceClass As Object = Nothing
End Module

End Namespace
