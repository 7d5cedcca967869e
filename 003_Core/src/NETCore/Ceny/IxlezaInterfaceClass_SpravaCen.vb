' Holds one shared late-bound object, Nothing until some caller assigns it.
Imports Core.CurrentConnection, Core.Database
Namespace NETCore.Ceny
    Public Module IxlezaInterfaceClass_SpravaCen
        Public iInterfaceClass_SpravaCen As Object = Nothing
    End Module
End Namespace
