Namespace Enums

    ''' <summary>
    ''' Interface (front end) the user logs in with. The login dialog offers the first six. Events
    ''' is a host without a window of its own: Core tests it only to post an event to the private
    ''' event list instead of showing a message box. It has the value 3, the same value as
    ''' ActiveUser.enumInterfaces.enumEvents, which Core also compares with.
    ''' </summary>
    Public Enum InterfaceTypes
        Standard = 1
        ExternalSimpleInterfaceA = 2
        Stock = 4
        Presentation = 5
        Server = 6
        Terminal = 8
        Events = 3
    End Enum

    ''' <summary>
    ''' How the user proves who they are in the login dialog.
    ''' </summary>
    Public Enum LoginTypes
        NamePassword = 1
        Card = 2
    End Enum

End Namespace
