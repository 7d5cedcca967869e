' Holds the process-wide system state in a public module field that starts as SystemOffline.
Namespace CoreProperties
Public Module CoreState
    Public iState As Enums.SystemState = Enums.SystemState.SystemOffline
    Public Property State() As Enums.SystemState
        Get
            Return iState
        End Get
        Set(ByVal value As Enums.SystemState)
            iState = value
        End Set
    End Property
End Module
End Namespace
