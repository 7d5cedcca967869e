' Reads and writes one global on/off flag, the Z_SYSTEM_GLOBAL_SETTING row with SET_ID 50, through
' a shared Boolean property. The getter returns True only when SET_VALUE parses to 1. The setter
' calls Service.VerifySetID and then overwrites the value with the text '1' or '0'.
Imports System.Data.SqlClient
Namespace Setting
Public Class SettingForAutomatickePolozky

    Public Shared Property PouzivatAutomatickePolozky() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=50", NETCore.Database.Connection)
            ' A missing row makes ExecuteScalar return Nothing, and Nothing & "" is "", so Val
            ' gives 0 and the result is False. "1" or " 1" gives True, while "2" gives False.
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                PouzivatAutomatickePolozky = True
            Else
                PouzivatAutomatickePolozky = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            Service.VerifySetID(50, "0")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=50", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD2 As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=50", NETCore.Database.Connection)
                vCMD2.ExecuteNonQuery()
                NETCore.Database.Close(vCMD2)
            End If
        End Set
    End Property

End Class
End Namespace
