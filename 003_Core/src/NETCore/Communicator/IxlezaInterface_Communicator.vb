' Sends messages through one shared, late-bound object: SetNew stores it in a module field, and
' every Controller from GetNew forwards both SendMessage overloads to that same object. SetNew
' must run before any send, because the field starts as Nothing.
Imports Core.NETCore.Communicator.Enums

Namespace NETCore.Communicator
    Public Module IxlezaInterfaceClass_Communicator
        Public iInterfaceClass As Object = Nothing
    End Module

    Public Class Controller
        Implements IxlezaInterface_Communicator

        Public Shared ReadOnly Property GetNew() As Controller
            Get
                Return New Controller
            End Get
        End Property

        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            iInterfaceClass = InterfaceClass
        End Sub

        Public Sub SendMessage(ByVal IDPrijemce As Integer, ByVal Text As String, ByVal Priorita As MessagePriority) Implements IxlezaInterface_Communicator.SendMessage
            ' Resolved at run time against whatever object SetNew stored, so a missing or
            ' mismatched method fails only when this line runs.
            iInterfaceClass.SendMessage(IDPrijemce, Text, Priorita)
        End Sub

        Public Sub SendMessage(ByVal IDPrijemce As Integer, ByVal Text As String, ByVal Priorita As MessagePriority, ByVal EventType As NETCore.EventsWatcher.Enums.Events) Implements IxlezaInterface_Communicator.SendMessage
            iInterfaceClass.SendMessage(IDPrijemce, Text, Priorita, EventType)
        End Sub

    End Class
End Namespace
