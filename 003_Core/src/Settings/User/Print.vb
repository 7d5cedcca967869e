' Stores per-user print preferences in GLOBAL_Setting_User, where each row is keyed by a fixed
' SET_ID and the user's id.
Namespace Settings.User

Public Class Print

    ''' <summary>
    ''' Stored as '1' or '0' under SET_ID 8885551 for IDUzivatel. The getter returns True only for
    ''' 1, so a user with no row reads False. The setter calls VerifySetID with the user id and a
    ''' fallback of 0 before its UPDATE.
    ''' </summary>
    Public Shared Property SaveReportGroupCombination(ByVal IDUzivatel As Integer) As Boolean
        Get
            Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=8885551 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Dim Result As Boolean = IIf(Val(Cmd.ExecuteScalar & "") = 1, True, False)
            NETCore.Database.Close(Cmd)
            Return Result
        End Get
        Set(value As Boolean)
            Core.Setting.Service.VerifySetID(8885551, IDUzivatel, 0)
            Dim Cmd As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=8885551 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property

End Class

End Namespace
