' Reads and writes one global on/off flag, the Z_SYSTEM_GLOBAL_SETTING row with SET_ID 16, through
' a shared Boolean property. The getter is True only when SET_VALUE parses to exactly 1. The
' setter runs Service.VerifySetID(16, "1") first and then stores '1' or '0'.
Imports System.Data.SqlClient
Namespace Setting
Public Class SettingForManager
    Public Shared Property ZobrazitAkciPriZadaniPolozkyKosiku() As Boolean
        Get
            Dim vCMD As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=16", NETCore.Database.Connection)
            If Val(vCMD.ExecuteScalar & "") = 1 Then
                ZobrazitAkciPriZadaniPolozkyKosiku = True
            Else
                ZobrazitAkciPriZadaniPolozkyKosiku = False
            End If
            NETCore.Database.Close(vCMD)
        End Get
        Set(ByVal value As Boolean)
            ' The UPDATE below never inserts a row, so with no SET_ID 16 row present it changes
            ' nothing unless this call has already provided one.
            Service.VerifySetID(16, "1")
            If value = True Then
                Dim vCMD As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='1' where SET_ID=16", NETCore.Database.Connection)
                vCMD.ExecuteNonQuery()
                NETCore.Database.Close(vCMD)
            Else
                Dim vCMD2 As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='0' where SET_ID=16", NETCore.Database.Connection)
                vCMD2.ExecuteNonQuery()
                NETCore.Database.Close(vCMD2)
            End If
        End Set
    End Property

End Class
End Namespace
