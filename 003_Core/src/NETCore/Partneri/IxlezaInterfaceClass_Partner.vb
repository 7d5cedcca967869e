' Holds one shared, late-bound object reference for the Partneri code, empty until assigned.
Namespace NETCore.Partneri
Public Module IxlezaInterfaceClass_Partner
    Public iInterfaceClass As Object = Nothing
End Module
End Namespace
