' Holds one module-wide, late-bound Object field that starts as Nothing.
Namespace NETCore.Produkty
Public Module IxlezaInterfaceClass_Produkt
    Friend iInterfaceClass_Produkt As Object = Nothing
End Module
End Namespace
