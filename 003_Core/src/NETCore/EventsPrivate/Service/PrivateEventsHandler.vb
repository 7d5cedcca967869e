' Declares the three private event kinds. VB lets an event be raised only inside its declaring
' class, so each GenerateEvent_ method lets other code in the assembly, such as UIPrivate, fire
' the matching event with its arguments unchanged.
Namespace NETCore.EventsPrivate.Service

Friend Class PrivateEventsHandler

    Friend Event NewPrivateEvent(ByVal IDEvent As Enums.PrivateEvent, ByVal EventText As String)
    Friend Event NewGlobalSettingChangeEvent(ByVal ChangedSection As Global.Core.Setting.Enums.SectionList)
    Friend Event AddEventListChange(ByVal ListHandle As String)

    Friend Sub GenerateEvent_NewPrivateEvent(ByVal IDEvent As Enums.PrivateEvent, ByVal EventText As String)
        RaiseEvent NewPrivateEvent(IDEvent, EventText)
    End Sub

    Friend Sub GenerateEvent_NewGlobalSettingChangeEvent(ByVal ChangedSection As Global.Core.Setting.Enums.SectionList)
        RaiseEvent NewGlobalSettingChangeEvent(ChangedSection)
    End Sub

    Friend Sub GenerateEvent_AddEventListChange(ByVal ListHandle As String)
        RaiseEvent AddEventListChange(ListHandle)
    End Sub

End Class

End Namespace
