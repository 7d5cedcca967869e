' Keeps this process's row in _Sysevents_Users alive under one GUID created per process.
Namespace NETCore.EventsWatcher.Service
Friend Module EventsUsers
    Friend UserGUID As String = MdCore.df.STRING_UnicodeFormat(Guid.NewGuid.ToString, False)
    Friend WithEvents iUserTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Runs every 20 seconds once LogIn creates the timer. Each run moves DateForDelete 30 seconds
    ''' past server time, leaving a 10-second margin.
    ''' </summary>
    Private Sub ReinitUser(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles iUserTimer.Tick
        Try
            Dim Cmd As New System.Data.SqlClient.SqlCommand("UPDATE _Sysevents_Users SET DateForDelete=DATEADD(second,30,GetDate()) WHERE GUID='" & UserGUID & "'", Database.Connection)
            Cmd.ExecuteNonQuery()
            Database.Close(Cmd)
        Catch
        End Try
    End Sub
End Module
End Namespace
