' Declares one shared Object variable, initially Nothing, reachable program-wide.
Namespace NETCore.Objednavky.Dodavatele
Public Module IxlezaInterfaceClass_ObjednavkyDodavatele

    Public iInterfaceClass_ObjednavkyDodavatele As Object = Nothing

End Module
End Namespace
