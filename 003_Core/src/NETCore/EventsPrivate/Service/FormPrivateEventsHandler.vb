' Gives forms one disposable object through which they receive both the in-process private events
' and the events of the shared EventsWatcher service. The constructor attaches to the module-wide
' PrivateEventsHandler and to EventsWatcher.cClass through WithEvents fields. Each Handles method
' re-raises the incoming event, with the same arguments, as this class's own public event. Many
' instances can exist at once, and all hear the same broadcasts because they share the two
' sources. Dispose detaches both.
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.Service
Imports Core.NETCore.EventsWatcher
Imports Core.NETCore.EventsWatcher.Service

Namespace NETCore.EventsPrivate.Service

Public Class FormPrivateEventsHandler
    Implements IDisposable

#Region " Handler declaration "

    ''' <summary>
    ''' Assigning these WithEvents fields hooks up every Handles clause below, and assigning Nothing
    ''' unhooks them.
    ''' </summary>
    Private WithEvents PrivateHandler As PrivateEventsHandler = Nothing
    Private WithEvents PublicHandler As SyseventsHandler = Nothing

#End Region

#Region " Shareable EventsHandling "

    Public Sub New()
        MyBase.New()

        ' Both sources are shared objects, so they hold delegates to this instance for as long as
        ' it stays attached.
        Me.PrivateHandler = iEventHandler
        Me.PublicHandler = EventsWatcher.Service.EventsWatcher.cClass

    End Sub

#Region " Private Handler "

    Public Event PrivateEventHandled(ByVal IDEvent As Enums.PrivateEvent, ByVal EventText As String)
    Public Event PrivateSettingChanged(ByVal ChangedSection As Global.Core.Setting.Enums.SectionList)
    Public Event PrivateAddEventListChange(ByVal ListHandle As String)

    Private Sub PrivateHandler_NewPrivateEvent(ByVal IDEvent As Enums.PrivateEvent, ByVal EventText As String) Handles PrivateHandler.NewPrivateEvent
        RaiseEvent PrivateEventHandled(IDEvent, EventText)
    End Sub
    Private Sub PrivateHandler_NewGlobalSettingChangeEvent(ByVal ChangedSection As Global.Core.Setting.Enums.SectionList) Handles PrivateHandler.NewGlobalSettingChangeEvent
        RaiseEvent PrivateSettingChanged(ChangedSection)
    End Sub
    Private Sub PrivateHandler_AddEventListChange(ByVal ListHandle As String) Handles PrivateHandler.AddEventListChange
        RaiseEvent PrivateAddEventListChange(ListHandle)
    End Sub

#End Region

#Region " Public Handler "

    Public Event GlobalEventHandled(ByVal IDEvent As EventsWatcher.Enums.Events, ByVal ReceiveType As EventsWatcher.Enums.EventReceiveType)
    Public Event GlobalStartHandling()
    Public Event GlobalStopHandling()
    Public Event GlobalStateChanged(ByVal State As EventsWatcher.Enums.SyseventsHandlerState)

    ''' <summary>
    ''' The source passes the event ID as an Integer, which is converted to
    ''' EventsWatcher.Enums.Events when it is re-raised.
    ''' </summary>
    Friend Sub GenerateEvent_GlobalEventHandled(ByVal IDEvent As Integer, ByVal ReceiveType As EventsWatcher.Enums.EventReceiveType) Handles PublicHandler.eEventHandled
        RaiseEvent GlobalEventHandled(IDEvent, ReceiveType)
    End Sub

    Friend Sub GenerateEvent_GlobalStartHandling() Handles PublicHandler.eStartHandling
        RaiseEvent GlobalStartHandling()
    End Sub

    Friend Sub GenerateEvent_GlobalStopHandling() Handles PublicHandler.eStopHandling
        RaiseEvent GlobalStopHandling()
    End Sub

    Friend Sub GenerateEvent_GlobalStateChanged(ByVal State As EventsWatcher.Enums.SyseventsHandlerState) Handles PublicHandler.eStateChanged
        RaiseEvent GlobalStateChanged(State)
    End Sub

#End Region

#End Region

#Region " IDisposable "

    Private disposedValue As Boolean

    ''' <summary>
    ''' Clearing the WithEvents fields removes this instance's handlers from the shared sources.
    ''' Without this, they keep calling the instance and keep it reachable. disposedValue makes
    ''' repeat calls do nothing further.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

                Me.PrivateHandler = Nothing
                Me.PublicHandler = Nothing

            End If

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

End Namespace
