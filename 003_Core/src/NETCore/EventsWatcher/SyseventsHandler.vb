' Event source for the watcher. Consumers subscribe to the public events, and only code in this
' assembly can raise them, through the Friend GenerateEvent_ methods that the polling module
' calls.
Imports Core.NETCore.EventsWatcher.Enums
Namespace NETCore.EventsWatcher
Public Class SyseventsHandler
    Public Event eEventHandled(ByVal IDEvent As Events, ByVal ReceiveType As Enums.EventReceiveType)
    Public Event eStartHandling()
    Public Event eStopHandling()
    Public Event eStateChanged(ByVal State As Enums.SyseventsHandlerState)

    ''' <summary>
    ''' The Integer ID is converted to the Events enum as it is raised, so numbers without a named
    ''' member still reach handlers.
    ''' </summary>
    Friend Sub GenerateEvent_eEventHandled(ByVal IDEvent As Integer, ByVal ReceiveType As Enums.EventReceiveType)
        RaiseEvent eEventHandled(IDEvent, ReceiveType)
    End Sub
    Friend Sub GenerateEvent_eStartHandling()
        RaiseEvent eStartHandling()
    End Sub
    Friend Sub GenerateEvent_eStopHandling()
        RaiseEvent eStopHandling()
    End Sub
    Friend Sub GenerateEvent_eStateChanged(ByVal State As Enums.SyseventsHandlerState)
        RaiseEvent eStateChanged(State)
    End Sub
End Class
End Namespace
