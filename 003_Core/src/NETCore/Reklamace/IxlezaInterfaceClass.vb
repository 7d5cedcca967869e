' Holds the shared untyped object that Reklamace instances forward their calls to.
Namespace NETCore.Reklamace
    Public Module IxlezaInterfaceClass
        Public iInterfaceClass_Reklamace As Object = Nothing
    End Module
End Namespace
