' Makes sure a setting row exists by inserting the default value only when no row with that key is
' found. An existing value is never overwritten. One overload works on the global settings table
' keyed by ID, and the other on the per-user table keyed by ID and user.
Imports System.Data.SqlClient

Namespace Setting
Public Class Service

    Public Shared Sub VerifySetID(ByVal ID As Integer, ByVal DefaultValue As String)
        Dim sSQL As String
        Dim prikaz As SqlCommand

        ' The existence check and the insert run as one batch, and the default is passed through
        ' CorrectSQLString with a limit of 50.
        sSQL = "IF NOT EXISTS(SELECT * FROM Z_SYSTEM_GLOBAL_SETTING WHERE  SET_ID=" & ID & ") BEGIN INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID,SET_VALUE)  SELECT " & ID & ",'" & NETCore.Database.CorrectSQLString(DefaultValue, 50) & "' END "
        prikaz = New SqlCommand(sSQL, NETCore.Database.Connection)
        prikaz.ExecuteNonQuery()
        NETCore.Database.Close(prikaz)
    End Sub

    Public Shared Sub VerifySetID(ByVal ID As Integer, ByVal IDUzivatel As Integer, ByVal DefaultValue As String)
        Dim sSQL As String
        Dim prikaz As SqlCommand
        sSQL = "IF NOT EXISTS(SELECT * FROM GLOBAL_Setting_User WHERE  SET_ID=" & ID & " AND SET_IDUser=" & IDUzivatel & ") BEGIN INSERT INTO GLOBAL_Setting_User (SET_ID, SET_IDUser, SET_VALUE)  SELECT " & ID & "," & IDUzivatel & ",'" & NETCore.Database.CorrectSQLString(DefaultValue, 50) & "' END "
        prikaz = New SqlCommand(sSQL, NETCore.Database.Connection)
        prikaz.ExecuteNonQuery()
        NETCore.Database.Close(prikaz)
    End Sub

End Class
End Namespace
