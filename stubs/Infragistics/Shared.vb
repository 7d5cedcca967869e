' Stand-in for Infragistics.Shared (outside code): the component interface that a caller's form implements.
Namespace Infragistics.Shared

    ''' <summary>A component that can turn designer change notifications on and off.</summary>
    Public Interface IUltraComponent
        Property DesignerChangeNotificationsEnabled As Boolean
    End Interface

End Namespace
