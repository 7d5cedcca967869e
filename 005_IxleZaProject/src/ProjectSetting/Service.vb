' Makes sure a settings row exists before callers UPDATE it. There is one overload for global
' settings and one for per-user settings. Each runs a single IF NOT EXISTS … INSERT, so an
' existing value is never overwritten; the default is written only when the row is missing.
Imports Core
Namespace ProjectSetting
Public Class Service
    Public Shared Sub VerifySetID(ByVal ID As Integer, ByVal DefaultValue As String)
        Dim SETcmd As New SqlClient.SqlCommand("IF NOT EXISTS(SELECT * FROM SETTING_Global WHERE  SET_ID=" & ID & ") BEGIN INSERT INTO SETTING_Global (SET_ID,SET_VALUE)  SELECT " & ID & ",'" & Core.NETCore.Database.CorrectSQLString(DefaultValue, 50) & "' END ", Core.NETCore.Database.Connection)
        SETcmd.ExecuteNonQuery()
        Core.NETCore.Database.Close(SETcmd)
    End Sub

    Public Shared Sub VerifySetID(ByVal ID As Integer, ByVal IDUzivatel As Integer, ByVal DefaultValue As String)
        ' The row is keyed by setting ID and user together, so each user gets a separate copy of
        ' the default.
        Dim SETcmd As New SqlClient.SqlCommand("IF NOT EXISTS(SELECT * FROM SETTING_USER WHERE  SET_ID=" & ID & " AND SET_IDUser=" & IDUzivatel & ") BEGIN INSERT INTO SETTING_USER (SET_ID, SET_IDUser, SET_VALUE)  SELECT " & ID & "," & IDUzivatel & ",'" & Core.NETCore.Database.CorrectSQLString(DefaultValue, 50) & "' END ", Core.NETCore.Database.Connection)
        SETcmd.ExecuteNonQuery()
        Core.NETCore.Database.Close(SETcmd)
    End Sub
End Class
End Namespace
