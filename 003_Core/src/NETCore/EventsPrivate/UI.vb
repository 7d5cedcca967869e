' Static entry points for raising private events. Each UIPrivate method forwards to the shared
' handler in mdPrivateEvents, so every attached FormPrivateEventsHandler receives the event
' synchronously on the caller's thread.
Namespace NETCore.EventsPrivate

Public Class UI

    Class UIPrivate
        ''' <summary>
        ''' This overload sends "" as EventText.
        ''' </summary>
        Public Shared Sub AddEvent(ByVal IDEvent As Enums.PrivateEvent)
            Service.iEventHandler.GenerateEvent_NewPrivateEvent(IDEvent, "")
        End Sub

        Public Shared Sub AddEvent(ByVal IDEvent As Enums.PrivateEvent, ByVal EventText As String)
            Service.iEventHandler.GenerateEvent_NewPrivateEvent(IDEvent, EventText)
        End Sub

        Public Shared Sub AddGlobalSettingChangeEvent(ByVal ChangedSection As Global.Core.Setting.Enums.SectionList)
            Service.iEventHandler.GenerateEvent_NewGlobalSettingChangeEvent(ChangedSection)
        End Sub

        Public Shared Sub AddEventListChange(ByVal ListHandle As String)
            Service.iEventHandler.GenerateEvent_AddEventListChange(ListHandle)
        End Sub
    End Class

    Class UIPublic

    End Class
End Class
End Namespace
