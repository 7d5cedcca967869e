' Holds the single shared PrivateEventsHandler where raisers and listeners meet.
Namespace NETCore.EventsPrivate.Service
Module mdPrivateEvents

    Friend iEventHandler As New PrivateEventsHandler

End Module
End Namespace
