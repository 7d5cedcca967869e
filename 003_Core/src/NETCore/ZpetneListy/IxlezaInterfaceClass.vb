' Holds one shared untyped slot, which is Nothing until it is assigned.
Namespace NETCore.ZpetneListy
    Public Module IxlezaInterfaceClass
        Public iInterfaceClass_ZpetnyList As Object = Nothing
    End Module
End Namespace
