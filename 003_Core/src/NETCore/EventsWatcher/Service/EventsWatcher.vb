' Polls the _Sysevents table once a second on a Windows Forms timer and turns rows whose Datum has
' advanced into eEventHandled notifications on the shared SyseventsHandler cClass.
' ControlEventsCollection stores the last Datum seen for each event ID under the key "K_" plus the
' ID. StartControl fills that baseline before the first tick, so rows already present at start are
' not reported. AddEvent upserts a row stamped with server time, which the next tick of any
' watcher polling the table treats as new.
Imports Core.NETCore.EventsWatcher.Enums

Namespace NETCore.EventsWatcher.Service
Friend Module EventsWatcher
    Private WithEvents iTimer As New System.Windows.Forms.Timer
    Friend cClass As New SyseventsHandler
    Private ControlEventsCollection As Microsoft.VisualBasic.Collection
    Friend iState As Core.NETCore.EventsWatcher.Enums.SyseventsHandlerState = Core.NETCore.EventsWatcher.Enums.SyseventsHandlerState.Stoped

    Public Sub StartControl(ByVal UserType As Enums.UserTypes)
        ' A second start returns at once, so it neither resets the baseline nor inserts a second
        ' user row.
        If iState = Enums.SyseventsHandlerState.Activated Then Exit Sub
        iTimer.Enabled = True
        iTimer.Interval = 1000
        ControlEventsCollection = New Collection
        ' Must precede the first tick; without the baseline, every existing row would be unseen
        ' and reported as ForAllUsers.
        PopulateEvents()
        cClass.GenerateEvent_eStartHandling()
        cClass.GenerateEvent_eStateChanged(Enums.SyseventsHandlerState.Activated)
        SyseventsUsers.LogIn(UserType)
        iState = Enums.SyseventsHandlerState.Activated
    End Sub
    Public Sub StopControl()
        Try
            ' Stopping twice does nothing. Any exception is swallowed, so the state can already
            ' read Stoped even if logout failed.
            If iState = Enums.SyseventsHandlerState.Stoped Then Exit Sub
            iTimer.Enabled = False
            iState = Enums.SyseventsHandlerState.Stoped
            SyseventsUsers.LogOut()
            cClass.GenerateEvent_eStopHandling()
            cClass.GenerateEvent_eStateChanged(Enums.SyseventsHandlerState.Stoped)
        Catch
        End Try
    End Sub

    Private Sub PopulateEvents()
        Dim Cmd As System.Data.SqlClient.SqlCommand = Nothing
        Dim SDR As System.Data.SqlClient.SqlDataReader = Nothing
        Try
            Cmd = New System.Data.SqlClient.SqlCommand("SELECT Datum, ID_Event  FROM _Sysevents with (nolock) ", Database.Connection)
            SDR = Cmd.ExecuteReader
            While SDR.Read
                ' Keeps the first Datum if an ID appears twice. A read error is swallowed, and IDs
                ' not yet added are then reported as new on the first tick.
                If ControlEventsCollection.Contains("K_" & SDR("ID_Event")) = False Then
                    ControlEventsCollection.Add(SDR("Datum"), "K_" & SDR("ID_Event"))
                End If
            End While
            Database.Close(SDR, Cmd)
        Catch
        Finally
            If Not Cmd Is Nothing Then
                Database.Close(SDR, Cmd)
            End If
        End Try

    End Sub

    Private Sub subControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles iTimer.Tick
        If iState = Enums.SyseventsHandlerState.Stoped Then
            iTimer.Enabled = False
            Exit Sub
        End If
        Dim Cmd As System.Data.SqlClient.SqlCommand = Nothing
        Dim SDR As System.Data.SqlClient.SqlDataReader = Nothing
        Try
            Cmd = New System.Data.SqlClient.SqlCommand("SELECT Datum,ID_Event,UsersDestination FROM _Sysevents with (nolock) ", Database.Connection)
            SDR = Cmd.ExecuteReader
            While SDR.Read
                If ControlEventsCollection.Contains("K_" & SDR("ID_Event")) = True Then
                    Try
                        ' Only a strictly later Datum fires; an equal one is ignored. The date is
                        ' replaced by Remove and Add because a Collection item cannot be
                        ' reassigned.
                        If SDR("Datum") > ControlEventsCollection("K_" & SDR("ID_Event")) Then
                            ControlEventsCollection.Remove("K_" & SDR("ID_Event"))
                            ControlEventsCollection.Add(SDR("Datum"), "K_" & SDR("ID_Event"))
                            ' Empty or null means all users. Otherwise IDs are wrapped in #. For
                            ' "#5#12#", user 12 finds "#12#" and gets ForThisUser, while user 2
                            ' looks for "#2#", finds none and gets NotForThisUser.
                            If Trim(SDR("UsersDestination") & "") = "" Then
                                cClass.GenerateEvent_eEventHandled(SDR("ID_Event"), Enums.EventReceiveType.ForAllUsers)
                            ElseIf InStr(SDR("UsersDestination") & "", "#" & CurrentConnection.mdCurrent.User.ID & "#") <> 0 Then
                                cClass.GenerateEvent_eEventHandled(SDR("ID_Event"), Enums.EventReceiveType.ForThisUser)
                            Else cClass.GenerateEvent_eEventHandled(SDR("ID_Event"), Enums.EventReceiveType.NotForThisUser)
                            End If
                        End If
                    Catch
                        ' Reached when the comparison or update fails, for example on a null
                        ' Datum. The row is still reported as ForAllUsers, and a failed re-add is
                        ' ignored.
                        Try
                            ControlEventsCollection.Add(SDR("Datum"), "K_" & SDR("ID_Event"))
                        Catch
                        End Try
                        cClass.GenerateEvent_eEventHandled(SDR("ID_Event"), Enums.EventReceiveType.ForAllUsers)
                    End Try
                Else
                    Try
                        ' An ID first seen after start is recorded and reported to all users,
                        ' whatever its UsersDestination.
                        ControlEventsCollection.Add(SDR("Datum"), "K_" & SDR("ID_Event"))
                    Catch
                    End Try
                    cClass.GenerateEvent_eEventHandled(SDR("ID_Event"), Enums.EventReceiveType.ForAllUsers)
                End If
            End While
            Database.Close(SDR, Cmd)
            ' Raised after each complete pass as a liveness signal. SERVICE_ERROR_InWatcher
            ' replaces it when the query fails.
            cClass.GenerateEvent_eEventHandled(Events.Test_naPrijemAlive, EventReceiveType.ForAllUsers)
        Catch
            cClass.GenerateEvent_eEventHandled(Events.SERVICE_ERROR_InWatcher, EventReceiveType.ForAllUsers)
        Finally
            If Not Cmd Is Nothing Then
                Database.Close(SDR, Cmd)
            End If
        End Try
    End Sub

    Public Sub AddEvent(ByVal EventID As Integer)
        ' Exactly one existing row gets the current server time and an empty destination, and no
        ' row means a new one is inserted. With two or more rows for the ID, neither branch runs.
        Dim cmd As New System.Data.SqlClient.SqlCommand("IF isnull((SELECT count(ID_Event) FROM _Sysevents WHERE ID_Event=" & EventID & "),0)=1 BEGIN UPDATE _Sysevents SET Datum=GetDate(),UsersDestination='' WHERE ID_Event=" & EventID & " END IF isnull((SELECT count(ID_Event) FROM _Sysevents WHERE ID_Event=" & EventID & "),0)=0 BEGIN INSERT INTO _Sysevents(ID_Event,Datum,UsersDestination) Values (" & EventID & ",GetDate(),'') END    ", Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub

    Public Sub AddEvent(ByVal EventID As Integer, ByVal Users As String)
        Dim cmd As New System.Data.SqlClient.SqlCommand("IF isnull((SELECT count(ID_Event) FROM _Sysevents WHERE ID_Event=" & EventID & "),0)=1 BEGIN UPDATE _Sysevents SET Datum=GetDate(),UsersDestination=@Users WHERE ID_Event=" & EventID & " END IF isnull((SELECT count(ID_Event) FROM _Sysevents WHERE ID_Event=" & EventID & "),0)=0 BEGIN INSERT INTO _Sysevents(ID_Event,Datum,UsersDestination) Values (" & EventID & ",GetDate(),@Users) END    ", Database.Connection)
        ' & "" turns Nothing into an empty string, which watchers treat as ForAllUsers.
        cmd.Parameters.AddWithValue("@Users", Users & "")
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub

End Module
End Namespace
