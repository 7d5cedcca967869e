''' <summary>
''' One shared object (ProjectCoreModule.ProjectEvents) through which the dialogs tell the open lists that a
''' task, an event or a partner was saved. The lists hold it WithEvents from their field initialisers, so it
''' is created once at start and never replaced. Each Raise_* runs every subscriber synchronously on the
''' calling thread; with no subscriber, raising does nothing.
''' </summary>
Public Class ProjectEventHandlerClass

    Public Event OnTaskChange(ByVal TaskID As Integer)
    Public Event OnEventChange(ByVal EventID As Integer)
    Public Event OnPartnerChange(ByVal PartnerID As Integer)

    ''' <summary>
    ''' A task (PROJECT_Items row) was saved.
    ''' </summary>
    Public Sub Raise_OnTaskChange(ByVal TaskID As Integer)
        RaiseEvent OnTaskChange(TaskID)
    End Sub

    ''' <summary>
    ''' An event (PROJECT_Events row) was saved or deleted.
    ''' </summary>
    Public Sub Raise_OnEventChange(ByVal EventID As Integer)
        RaiseEvent OnEventChange(EventID)
    End Sub

    ''' <summary>
    ''' A partner (PROJECT_Partners row) was saved.
    ''' </summary>
    Public Sub Raise_OnPartnerChange(ByVal PartnerID As Integer)
        RaiseEvent OnPartnerChange(PartnerID)
    End Sub

End Class
