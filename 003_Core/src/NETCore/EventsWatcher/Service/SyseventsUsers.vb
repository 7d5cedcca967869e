' Registers this process in _Sysevents_Users under EventsUsers.UserGUID and removes it again. Each
' change is announced as a USER_Connect or USER_Disconnect system event. StartControl calls LogIn
' and StopControl calls LogOut.
Namespace NETCore.EventsWatcher.Service
Friend Class SyseventsUsers
    Friend Shared Sub LogIn(ByVal Type As Core.NETCore.EventsWatcher.Enums.UserTypes)
        Try
            ' The user type is written as its numeric value, and DateForDelete starts 30 seconds
            ' ahead; the timer created below renews it.
            Dim Cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO _Sysevents_Users (ID_Uzivatel,GUID,Stanice,Datum,DateForDelete,AppType) values (" & CurrentConnection.mdCurrent.User.ID & ",'" & EventsUsers.UserGUID & "', @Stanice ,GetDate(), DATEADD(second,30,GetDate())," & Type & ") ", Database.Connection)
            Cmd.Parameters.AddWithValue("@Stanice", Core.hardware.FiskalniModuly.GetComputerInfo.ComputerName & "")
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
            ' Assigning the WithEvents field attaches ReinitUser to this timer's Tick.
            EventsUsers.iUserTimer = New System.Windows.Forms.Timer
            EventsUsers.iUserTimer.Interval = 20000
            EventsUsers.iUserTimer.Enabled = True
            Core.NETCore.EventsWatcher.UI.AddEvent(Enums.Events.USER_Connect)
        Catch ex As Exception
            ' Failures are reported rather than rethrown: as a private text event when the current
            ' interface type is Events, otherwise in a message box.
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    Friend Shared Sub LogOut()
        Try
            Dim Cmd As New System.Data.SqlClient.SqlCommand("DELETE _Sysevents_Users WHERE GUID='" & EventsUsers.UserGUID & "'", Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
            ' If LogIn never created the timer, this line throws after the delete, so
            ' USER_Disconnect is not posted and the error is reported instead.
            EventsUsers.iUserTimer.Enabled = False
            Core.NETCore.EventsWatcher.UI.AddEvent(Enums.Events.USER_Disconnect)
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
End Class
End Namespace
