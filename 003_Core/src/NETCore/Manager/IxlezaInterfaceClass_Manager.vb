' Holds the late-bound target object that Manager forwards its calls to.
Namespace NETCore.Manager
    Public Module IxlezaInterfaceClass_Manager
        Public iInterfaceClass As Object = Nothing

    End Module
End Namespace
