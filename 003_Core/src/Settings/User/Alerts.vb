' Stores per-user on/off alert preferences as rows of GLOBAL_Setting_User, with one fixed SET_ID
' per property and the user id passed as the property argument. Each getter runs a scalar SELECT
' on the shared Database.Connection and treats only a numeric value of 1 as True. Each setter
' first calls Setting.Service.VerifySetID with the id, the user and a default, then UPDATEs
' SET_VALUE to '1' or '0'. Nothing is cached, so every read and write goes to the database, and
' Database.Close is given the command after it has run.
Imports Core.NETCore

Namespace Settings.User
    ''' <summary>
    ''' Members are shared and take the user id as a property parameter, so callers read or assign
    ''' Alerts.Alert_OnPrivateMessage(userId) without creating an instance.
    ''' </summary>
    Public Class Alerts

        'Alerty
        Public Shared Property Alert_OnUserLogin(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se má upozornovat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'1') from GLOBAL_Setting_User with (nolock) where SET_ID=989910401 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' When the user has no row for this id, ExecuteScalar returns Nothing, Nothing &
                ' "" gives "", and Val("") is 0, so a missing row reads as False; the isnull
                ' fallback of '1' applies only when a row exists with a NULL value. Val("1") gives
                ' True, while "0", "2" or non-numeric text gives False.
                Alert_OnUserLogin = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' Runs before the UPDATE because the UPDATE changes only a row already present for
                ' this SET_ID and user; with no such row it affects zero rows and the choice is
                ' not stored.
                Setting.Service.VerifySetID(989910401, IDUzivatel, "0")

                ' IIf(Value, 1, 0) is concatenated inside the quotes, so the column receives the
                ' text '1' or '0', which the getter's Val check maps back to True or False.
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910401 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property


        Public Shared Property Alert_OnPrivateMessage(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se má upozorňovat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'1') from GLOBAL_Setting_User with (nolock) where SET_ID=989910402 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Same read rule as Alert_OnUserLogin: a missing row gives False, and a NULL value
                ' gives True through the isnull fallback.
                Alert_OnPrivateMessage = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' Precedes the UPDATE for the same reason as in Alert_OnUserLogin; the default
                ' handed over here is "1".
                Setting.Service.VerifySetID(989910402, IDUzivatel, "1")

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910402 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        Public Shared Property Alert_OnPublicMessage(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se má upozorňovat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'1') from GLOBAL_Setting_User with (nolock) where SET_ID=989910403 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Alert_OnPublicMessage = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                Setting.Service.VerifySetID(989910403, IDUzivatel, "1")

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910403 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        Public Shared Property Alert_OnSystemMessage(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se má upozorňovat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'1') from GLOBAL_Setting_User with (nolock) where SET_ID=989910404 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Alert_OnSystemMessage = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                Setting.Service.VerifySetID(989910404, IDUzivatel, "1")

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910404 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property

        Public Shared Property Alert_OnSystemMessageAutoClose(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se nemá automaticky zavírat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'0') from GLOBAL_Setting_User with (nolock) where SET_ID=989910405 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Unlike the other alert getters, a NULL value falls back to '0', so a NULL value
                ' and a missing row both read as False, and auto-close is on only when the stored
                ' value parses to 1.
                Alert_OnSystemMessageAutoClose = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                ' The default "0" matches the False this getter returns when the value is NULL.
                Setting.Service.VerifySetID(989910405, IDUzivatel, "0")

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910405 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property


        Public Shared Property Alert_OnPartnerLogin(ByVal IDUzivatel As Integer) As Boolean
            Get
                'defaultně se má upozorňovat
                Dim Command As New SqlClient.SqlCommand("SELECT isnull(SET_VALUE,'1') from GLOBAL_Setting_User with (nolock) where SET_ID=989910406 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                ' Follows the same pattern as the other alert flags: a missing row reads as False,
                ' and a NULL value reads as True via isnull.
                Alert_OnPartnerLogin = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)

                Database.Close(Command)
            End Get

            Set(ByVal Value As Boolean)

                Setting.Service.VerifySetID(989910406, IDUzivatel, "1")

                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & _
                                                        "' where SET_ID=989910406 AND SET_IDUser=" & IDUzivatel, Database.Connection)
                Command.ExecuteNonQuery()

                Database.Close(Command)
            End Set
        End Property


    End Class
End Namespace
