' Keeps the order validity period in days as SET_ID 110001 of Z_SYSTEM_GLOBAL_SETTING. It is read
' with a scalar SELECT and written with an UPDATE after Service.VerifySetID is given the default
' "180".
Namespace Setting
#Region "CLASS SettingForObjednavky"
    ''' <summary>
    ''' Třída pro nastavení objednávek
    ''' </summary>
    Public Class SettingForObjednavky

#Region "Doba platnosti objednavky"
        ''' <summary>
        '''  Doba platnosti objednávky v dnech
        ''' </summary>
        Public Shared Property DobaPlatnostiObjednavky() As Integer
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 110001", NETCore.Database.Connection)
                ' Val of an empty or missing value gives 0, not the 180 passed as default, so
                ' callers see 0 until the row holds a number.
                Dim Doba As Integer = Val(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return Doba
            End Get
            Set(ByVal Value As Integer)
                Service.VerifySetID(110001, "180")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CStr(Value) & "' where SET_ID = 110001", NETCore.Database.Connection)
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property
#End Region

    End Class
#End Region
End Namespace
