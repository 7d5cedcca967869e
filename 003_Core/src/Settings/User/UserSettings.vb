' Reads and writes per-user settings kept as text in GLOBAL_Setting_User, where each row is found
' by a setting id (SET_ID) and a user id (SET_IDUser), and reads extra mail accounts from
' UZIVATELE_EmailoveUcty. Each getter runs one query on NETCore.Database.Connection, turns the
' text into the property type with Trim, Val or a compare against 1 or 0, and then releases the
' command through NETCore.Database.Close. Each setter calls Setting.Service.VerifySetID with the
' id, the user and a default text before it runs its UPDATE, because an UPDATE with no matching
' row changes nothing. Email.SMTPSetting gathers several Email getters into one SMTPSetting, and
' AdditionalEmailSMTPSetting fills the same type from one account row.
Imports Core.NETCore
Imports System.Data.SqlClient

Namespace Settings.User
    ''' <summary>
    ''' Holds the SMTP values for a user's main mailbox, each stored as its own setting id, and
    ''' lists and loads the user's additional mail accounts.
    ''' </summary>
    Public Class Email
        ''' <summary>
        ''' Each field comes from its own getter, so one call runs six separate queries and closes
        ''' six commands. The values are read one after another, not as one consistent snapshot.
        ''' </summary>
        Public Shared ReadOnly Property SMTPSetting(ByVal IDUzivatel As Integer) As SMTPSetting
            Get
                Dim Nastaveni As SMTPSetting
                Nastaveni.SMTPServer = Email.SMTPServer(IDUzivatel)
                Nastaveni.SMTPServerPort = Email.SMTPServerPort(IDUzivatel)
                Nastaveni.SMTPServerLogin = Email.SMTPServerLogin(IDUzivatel)
                Nastaveni.SMTPServerPass = Email.SMTPServerPass(IDUzivatel)
                Nastaveni.SMTPServerMailFrom = Email.SMTPServerMailFrom(IDUzivatel)
                Nastaveni.SMTPUseSSL = Email.UseSMTPSSL(IDUzivatel)
                Return Nastaveni
            End Get
        End Property

        Public Shared Property SMTPServer(ByVal IDUzivatel As Integer) As String
            Get
                ' ExecuteScalar gives Nothing when the user has no row for this id; appending ""
                ' turns that into an empty string, so a missing setting reads as "".
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910301 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Value As String = Trim(Command.ExecuteScalar & "")
                NETCore.Database.Close(Command)
                Return Value
            End Get
            Set(ByVal Value As String)
                ' The default passed here is the empty text; the new value is written only by the
                ' UPDATE that follows.
                Setting.Service.VerifySetID(909910301, IDUzivatel, "")
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE=@Value where SET_ID=909910301 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' The value goes in as a parameter and is trimmed first, so " smtp.host " is
                ' stored as "smtp.host".
                Command.Parameters.AddWithValue("@Value", Trim(Value))
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property SMTPServerPort(ByVal IDUzivatel As Integer) As Integer
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910302 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' Val reads the leading number and gives 0 for missing or non-numeric text, so
                ' "587" gives 587, "" gives 0 and "587abc" gives 587. Its Double result is
                ' converted to Integer on assignment.
                Dim Value As Integer = Val(Command.ExecuteScalar & "")
                NETCore.Database.Close(Command)
                Return Value
            End Get
            Set(ByVal Value As Integer)
                ' The default text here is "25", unlike the empty default the text settings use.
                Setting.Service.VerifySetID(909910302, IDUzivatel, "25")
                ' Trim on the Integer turns it into text, so 587 is stored as '587' inside the
                ' quotes.
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & Trim(Value) & "' where SET_ID=909910302 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property SMTPServerLogin(ByVal IDUzivatel As Integer) As String
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910303 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Value As String = Trim(Command.ExecuteScalar & "")
                NETCore.Database.Close(Command)
                Return Value
            End Get
            Set(ByVal Value As String)
                ' Same pattern as SMTPServer: the empty default comes first, then the trimmed
                ' value goes in as a parameter.
                Setting.Service.VerifySetID(909910303, IDUzivatel, "")
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE=@Value where SET_ID=909910303 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.Parameters.AddWithValue("@Value", Trim(Value))
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property SMTPServerPass(ByVal IDUzivatel As Integer) As String
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910304 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' No Trim, to match the setter below, so the password comes back with any spaces
                ' it was stored with.
                Dim Value As String = Command.ExecuteScalar & ""
                NETCore.Database.Close(Command)
                Return Value
            End Get
            Set(ByVal Value As String)
                Setting.Service.VerifySetID(909910304, IDUzivatel, "")
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE=@Value where SET_ID=909910304 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' Unlike the other text settings, the password is written without Trim, so spaces
                ' at either end are stored, and the getter reads them back. Appending ""
                ' turns a Nothing value into an empty string.
                Command.Parameters.AddWithValue("@Value", Value & "")
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property SMTPServerMailFrom(ByVal IDUzivatel As Integer) As String
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910305 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Value As String = Trim(Command.ExecuteScalar & "")
                NETCore.Database.Close(Command)
                Return Value
            End Get
            Set(ByVal Value As String)
                ' Same pattern as SMTPServer, with the empty default and a trimmed parameter.
                Setting.Service.VerifySetID(909910305, IDUzivatel, "")
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE=@Value where SET_ID=909910305 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.Parameters.AddWithValue("@Value", Trim(Value))
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property UseSMTPSSL(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910306  AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Result As Boolean
                ' Only text that Val reads as exactly 1 counts as true: "1" gives True, while "2",
                ' "0", "" and a missing row give False. The ConatactCenter flags that compare with
                ' 0 treat this differently.
                If Val(Command.ExecuteScalar & "") = 1 Then
                    Result = True
                Else
                    Result = False
                End If
                NETCore.Database.Close(Command)
                Return Result
            End Get
            Set(ByVal Value As Boolean)
                ' The default stored for the flag is "0", which reads back as False.
                Setting.Service.VerifySetID(909910306, IDUzivatel, "0")
                ' IIf turns the Boolean into 1 or 0, so the stored text is always '1' or '0',
                ' which the getter reads back correctly.
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=909910306 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        ''' <summary>
        ''' Seznam účtů
        ''' </summary>
        Public Shared ReadOnly Property AdditionalsEmailInfo(ByVal IDUzivatel As Integer) As Generic.Dictionary(Of Integer, String)
            Get
                Dim Command As New SqlCommand
                ' The reader is declared outside Try so the Finally block can pass it to Close
                ' together with the command.
                Dim CommandF As SqlDataReader

                Try
                    Dim Result As New Generic.Dictionary(Of Integer, String)

                    ' Lists every account row for the user, keyed by account id and holding the
                    ' trimmed account name.
                    Command.CommandText = "SELECT ID,Nazev FROM UZIVATELE_EmailoveUcty WITH (NOLOCK) WHERE IDUzivatel=" & IDUzivatel
                    Command.Connection = NETCore.Database.Connection
                    CommandF = Command.ExecuteReader

                    While CommandF.Read
                        ' Dictionary.Add throws on a repeated key, so two rows with the same ID
                        ' send control to the Catch, and the entries already read are dropped.
                        Result.Add(Val(CommandF("ID") & ""), Trim(CommandF("Nazev") & ""))
                    End While

                    Return Result
                Catch ex As Exception
                    ' Any failure, including a query error, returns an empty dictionary, so
                    ' callers see it exactly as a user with no accounts.
                    Return New Generic.Dictionary(Of Integer, String)
                Finally
                    NETCore.Database.Close(CommandF, Command)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Loads the SMTP values for one additional account by its ID, using the same conversions
        ''' as the per-setting getters of the main mailbox.
        ''' </summary>
        Public Shared ReadOnly Property AdditionalEmailSMTPSetting(ByVal IDEmailAccount As Integer) As SMTPSetting
            Get
                Dim Command As New SqlCommand
                Dim CommandF As SqlDataReader

                Try
                    ' Columns are read by name below, so every name used there must exist in
                    ' UZIVATELE_EmailoveUcty.
                    Command.CommandText = "SELECT * FROM UZIVATELE_EmailoveUcty WHERE ID=" & IDEmailAccount
                    Command.Connection = NETCore.Database.Connection
                    CommandF = Command.ExecuteReader

                    ' Only the first row read is used; an ID with no row goes to the Else branch.
                    If CommandF.Read Then
                        Dim Nastaveni As SMTPSetting

                        Nastaveni.SMTPServer = Trim(CommandF("SMTPServer") & "")
                        Nastaveni.SMTPServerPort = Val(CommandF("SMTPPort") & "")
                        Nastaveni.SMTPServerLogin = Trim(CommandF("SMTPLogin") & "")
                        ' The password is kept untrimmed, the same as SMTPServerPass.
                        Nastaveni.SMTPServerPass = CommandF("SMTPPass") & ""
                        Nastaveni.SMTPServerMailFrom = Trim(CommandF("SMTPMailFrom") & "")
                        ' The SSL flag uses the exactly-1 rule, so only a stored 1 gives True.
                        Nastaveni.SMTPUseSSL = IIf(Val(CommandF("SMTPUseSSL") & "") = 1, True, False)

                        Return Nastaveni
                    Else
                        ' A missing account and a failure in the Catch both return Nothing, so the
                        ' caller cannot tell them apart.
                        Return Nothing
                    End If
                Catch ex As Exception
                    Return Nothing
                Finally
                    ' Finally runs on every path, including the Returns inside Try, so the reader
                    ' and command are closed after each call.
                    NETCore.Database.Close(CommandF, Command)
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds the Boolean and Integer flags for a user, each kept as 1/0 or number text under its
    ''' own setting id.
    ''' </summary>
    Public Class ConatactCenter
        Public Shared Property NabizetVyberAkce(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910401 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' A flag is True only when the text reads as exactly 1; a missing row reads as ""
                ' and so gives False.
                Dim Vystup As Boolean = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(Command)
                Return Vystup
            End Get
            Set(ByVal Value As Boolean)
                ' The default is passed as the number 0, while the Email setters pass text such as
                ' "0".
                Setting.Service.VerifySetID(909910401, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=909910401 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property ZobrazovatVsechnaStrediska(ByVal IDUzivatel As Integer) As Boolean
            Get
                ' Same exactly-1 rule as NabizetVyberAkce, under its own setting id.
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910402 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Vystup As Boolean = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(Command)
                Return Vystup
            End Get
            Set(ByVal Value As Boolean)
                Setting.Service.VerifySetID(909910402, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=909910402 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property TisknoutPredexpedici(ByVal IDUzivatel As Integer) As Boolean
            Get
                ' Same exactly-1 rule as NabizetVyberAkce, under its own setting id.
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=909910442 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Dim Vystup As Boolean = IIf(Val(Command.ExecuteScalar & "") = 1, True, False)
                NETCore.Database.Close(Command)
                Return Vystup
            End Get
            Set(ByVal Value As Boolean)
                Setting.Service.VerifySetID(909910442, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=909910442 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property CallCenterMode(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=979920791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' The result is assigned to the property name, which serves as the return value.
                ' Here any nonzero number counts as True, so "2" gives True and "" or a missing
                ' row gives False.
                CallCenterMode = IIf(Val(Command.ExecuteScalar & "") = 0, False, True)
                NETCore.Database.Close(Command)
            End Get
            Set(ByVal Value As Boolean)
                Setting.Service.VerifySetID(979920791, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=979920791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property VystrahyJakoZalozka(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=979920891 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' Any nonzero text gives True, the same as CallCenterMode, not the exactly-1 rule
                ' used above.
                VystrahyJakoZalozka = IIf(Val(Command.ExecuteScalar & "") = 0, False, True)
                NETCore.Database.Close(Command)
            End Get
            Set(ByVal Value As Boolean)
                Setting.Service.VerifySetID(979920891, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=979920891 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property ViewSellPrice(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=931920791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' Any nonzero text gives True, the same as CallCenterMode.
                ViewSellPrice = IIf(Val(Command.ExecuteScalar & "") = 0, False, True)
                NETCore.Database.Close(Command)
            End Get
            Set(ByVal Value As Boolean)
                Setting.Service.VerifySetID(931920791, IDUzivatel, 0)
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & IIf(Value, 1, 0) & "' where SET_ID=931920791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property

        Public Shared Property ReplacementLevels(ByVal IDUzivatel As Integer) As Integer
            Get
                Dim Command As New SqlClient.SqlCommand("SELECT SET_VALUE from GLOBAL_Setting_User with (nolock) where SET_ID=931921791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                ' Val returns 0 for a missing row or non-numeric text, and its Double result is
                ' converted to Integer, so "3" gives 3 and "" gives 0.
                Dim ConfFilterValue As Integer = (Val(Command.ExecuteScalar & ""))
                NETCore.Database.Close(Command)
                Return ConfFilterValue
            End Get
            Set(ByVal Value As Integer)
                Setting.Service.VerifySetID(931921791, IDUzivatel, 0)
                ' The Integer is joined into the text as it is, so -3 is stored as '-3' and 12 as
                ' '12'.
                Dim Command As New SqlClient.SqlCommand("UPDATE GLOBAL_Setting_User SET SET_VALUE='" & Value & "' where SET_ID=931921791 AND SET_IDUser=" & IDUzivatel, NETCore.Database.Connection)
                Command.ExecuteNonQuery()
                NETCore.Database.Close(Command)
            End Set
        End Property
    End Class
End Namespace
