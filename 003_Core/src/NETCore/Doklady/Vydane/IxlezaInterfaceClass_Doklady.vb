' Holds one shared late-bound object, which starts as Nothing.
Namespace NETCore.Doklady.Vydane

    Public Module IxlezaInterfaceClass_Doklady

        Public iInterfaceClass As Object = Nothing

    End Module

End Namespace
