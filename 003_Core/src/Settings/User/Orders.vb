' Keeps four per-user boolean options in GLOBAL_Setting_User, each under its own fixed SET_ID,
' with the user id passed as the property argument. Getters read SET_VALUE with a scalar query and
' return True only when it parses to 1. Setters call Setting.Service.VerifySetID with an Integer
' default and then UPDATE the value to '1' or '0'. The getters here use no isnull fallback, so a
' NULL value and a missing row both come back as False, whatever default VerifySetID was given.
Imports Core.NETCore

Namespace Settings.User
    Public Class Orders

        'Indikátor-Nabízet živý tisk
        Public Shared Property Realizace_NabizetTisk(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909911401 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' A NULL column arrives as DBNull, and DBNull & "" is "", so Val yields 0 and the
                ' result is False, the same as for a missing row, where Nothing & "" is also "".
                ' Only a value that parses to 1 gives True.
                Realizace_NabizetTisk = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' Called before the UPDATE because the UPDATE touches only an existing row for
                ' this id and user. The default is passed here as the Integer 1, whereas the alert
                ' settings pass string defaults.
                Setting.Service.VerifySetID(909911401, IDUzivatel, 1)

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=909911401 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        'Indikátor-Nabízet otevření dokladu po stisknutí tlačítka tisk
        Public Shared Property Realizace_NabizetOtevreniDokladu(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909911402 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Reads through the same Val rule, so anything other than a numeric 1, including
                ' NULL or no row, means False.
                Realizace_NabizetOtevreniDokladu = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' Default 0 is passed before the UPDATE, matching the False the getter returns
                ' when nothing is stored.
                Setting.Service.VerifySetID(909911402, IDUzivatel, 0)

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=909911402 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        'Indikátor-Zobrazovat i nedostupné záznamy
        Public Shared Property Realizace_ZobrazovatNedostupne(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909911403 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Realizace_ZobrazovatNedostupne = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                Setting.Service.VerifySetID(909911403, IDUzivatel, 0)

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=909911403 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        'Seskupit podle zákazníků
        Public Shared Property Realizace_SeskupitPodleZakaznika(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909911404 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Grouping by customer is on only when the stored text parses to 1; any other
                ' content leaves it off.
                Realizace_SeskupitPodleZakaznika = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' Same order as the other setters: VerifySetID with default 0 first, then the
                ' UPDATE of SET_VALUE to '1' or '0'.
                Setting.Service.VerifySetID(909911404, IDUzivatel, 0)

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=909911404 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

    End Class
End Namespace
