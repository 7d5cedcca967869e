' Holds a late-bound object in a shared module field, initially Nothing.
Namespace NETCore.Objednavky.Odberatele
Public Module IxlezaInterfaceClass_ObjednavkaOdberatele
    Public iInterfaceClass_ObjednavkaOdberatele As Object = Nothing
End Module

End Namespace
