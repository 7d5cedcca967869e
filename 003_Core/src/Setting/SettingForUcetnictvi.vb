' Keeps two person names used in accounting as text rows 40000001 and 40000002 of
' Z_SYSTEM_GLOBAL_SETTING. The getters trim a scalar SELECT of SET_VALUE. The setters call
' Service.VerifySetID with a single-space default and then UPDATE the row through an @Value
' parameter. Every access queries the database, and nothing is cached.
Option Compare Binary
Option Explicit On

Namespace Setting

#Region "CLASS cSettingUcetnictvi"
    ''' <summary>
    ''' Třída pro nastavení účetnictví
    ''' </summary>
    Public Class SettingForUcetnictvi

#Region "Jmena osob"
        ''' <summary>
        ''' Náhrada jmena, pokud param. neobsahuje jméno osoby
        ''' </summary>
        Public Shared Property OsobaOdpovednaZaUcetniPripad() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 40000001", NETCore.Database.Connection)
                ' A missing row, NULL, and the single-space default all read back as "", so
                ' callers cannot tell an unset name from a blank one.
                Dim OutValue As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return OutValue
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(40000001, " ")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 40000001", NETCore.Database.Connection)
                ' Appending "" turns Nothing into an empty string, so the parameter always carries
                ' text.
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

        ''' <summary>
        ''' Osoba zodpovědná za zaúčtování dokladu
        ''' </summary>
        Public Shared Property OsobaOdpovednaZaZauctovaniDokladu() As String
            Get
                ' Reads SET_ID 40000002 the same way, trimming the text and returning "" when
                ' nothing is stored.
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 40000002", NETCore.Database.Connection)
                Dim OutValue As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return OutValue
            End Get
            Set(ByVal Value As String)
                Service.VerifySetID(40000002, " ")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 40000002", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

#End Region

    End Class
#End Region

End Namespace
