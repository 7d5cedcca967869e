' Declares one untyped public variable, holding Nothing until some code assigns it, which all code
' can read and write.
Namespace NETCore.Sklad.SkladoveKarty
Public Module IxlezaInterfaceClass_Karta

    Public iInterfaceClass_Karta
End Module
End Namespace
