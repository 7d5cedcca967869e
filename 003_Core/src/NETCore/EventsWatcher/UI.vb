' Public entry point for the event watcher. Starting, stopping and posting events delegate to the
' Service module, and UserState reads or writes this process's row in _Sysevents_Users.
Namespace NETCore.EventsWatcher
Public Class UI
    Public Enum ConnectedUserState
        _NA = -1
        isActive = 1
        isOut = 3
    End Enum

    ''' <summary>
    ''' An instance property that reads the one module-wide state, so every UI instance reports the
    ''' same value.
    ''' </summary>
    Public ReadOnly Property State() As Core.NETCore.EventsWatcher.Enums.SyseventsHandlerState
        Get
            Return Service.EventsWatcher.iState
        End Get
    End Property

    Public Shared Sub StartWatch(ByVal UserType As Enums.UserTypes)
        Service.EventsWatcher.StartControl(UserType)
    End Sub

    Public Shared Sub StopWatch()
        Service.EventsWatcher.StopControl()
    End Sub

    Public Shared Sub AddEvent(ByVal EventID As Core.NETCore.EventsWatcher.Enums.Events)
        Service.EventsWatcher.AddEvent(EventID)
    End Sub

    Public Shared Sub AddEvent(ByVal EventID As Core.NETCore.EventsWatcher.Enums.Events, ByVal Users As String)
        Service.EventsWatcher.AddEvent(EventID, Users)
    End Sub

    ''' <summary>
    ''' Z technických důvodů je parametr ADODB.Connection zachován pouze kvůli zpětné kompatibilitě
    ''' </summary>
    ''' <param name="EventID"></param>
    ''' <param name="Users"></param>
    ''' <param name="Connection">Z technických důvodů je parametr zachován pouze kvůli zpětné kompatibilitě</param>
    ''' <remarks></remarks>
    Public Shared Sub AddEvent(ByVal EventID As Core.NETCore.EventsWatcher.Enums.Events, ByVal Users As String, ByVal Connection As ADODB.Connection)
        ' The connection argument is not used; the event follows the same path as the two-argument
        ' overload.
        Service.EventsWatcher.AddEvent(EventID, Users)
    End Sub

    Public Shared Property UserState() As UI.ConnectedUserState
        Get
            Dim Cmd As New System.Data.SqlClient.SqlCommand("SELECT State FROM  _Sysevents_Users with (nolock) WHERE GUID='" & Service.EventsUsers.UserGUID & "' ", Database.Connection)
            ' A missing row or null State gives Val("") = 0, which is mapped to _NA. Any other
            ' stored number is returned as is, even one outside the enum.
            Dim K As ConnectedUserState = Val(Cmd.ExecuteScalar & "")
            Database.Close(Cmd)
            If K = 0 Then Return ConnectedUserState._NA Else Return K
        End Get
        Set(ByVal value As ConnectedUserState)
            Dim Cmd As New System.Data.SqlClient.SqlCommand("UPDATE _Sysevents_Users SET DateStateChange=GetDate(), State=" & value & " WHERE GUID='" & Service.EventsUsers.UserGUID & "' ", Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
            ' Posting USER_StateChange after the write lets other watchers see it on their next
            ' tick.
            AddEvent(Enums.Events.USER_StateChange)
        End Set
    End Property
End Class
End Namespace
