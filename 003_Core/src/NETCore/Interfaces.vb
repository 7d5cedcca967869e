' Groups the ISimpleControlHolder contract: hosted controls that are initialised, disposed and
' raise status text.
Namespace NETCore
Public Class Interfaces

    Public Interface ISimpleControlHolder

        Sub InitControl()
        Sub DisposeControl()

        Event StatusChange(ByVal Text As String, ByVal Arg As Object)

    End Interface

End Class
End Namespace
