' Holds one shared Object field, iInterfaceClass, which starts as Nothing.
Namespace NETCore.Doklady.Prijate
    Public Module IxlezaInterfaceClass_Doklady
        Public iInterfaceClass As Object = Nothing

    End Module

End Namespace
