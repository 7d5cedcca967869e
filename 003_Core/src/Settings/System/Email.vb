' Reads and writes the global SMTP configuration. Each value is stored as text in its own
' Z_SYSTEM_GLOBAL_SETTING row, under a fixed SET_ID from 909910301 to 909910306. Each getter runs
' its own scalar query and converts the text it gets back. Each setter calls VerifySetID before
' its UPDATE, because an UPDATE changes nothing when the row does not exist.
Namespace Settings.System
''' <summary>
''' Obsahuje všechna globalní nastavení týkající se odesilani emailu ze zotavky
''' </summary>
Public Class Email
    Public Shared ReadOnly Property SMTPSetting() As Core.Settings.SMTPSetting
        Get
            ' Inside the getter, SMTPSetting refers to the value being returned. Each member below
            ' is filled by calling another shared property, so building it takes six separate
            ' queries.
            With SMTPSetting
                .SMTPServer = SMTPServer
                .SMTPServerPort = SMTPServerPort
                .SMTPServerLogin = SMTPServerLogin
                .SMTPServerPass = SMTPServerPass
                .SMTPServerMailFrom = SMTPServerMailFrom
                .SMTPUseSSL = UseSMTPSSL
            End With
        End Get
    End Property
    Public Shared Property SMTPServer As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910301", NETCore.Database.Connection)
            ' Appending an empty string turns a missing row (Nothing) or a NULL value into an
            ' empty string before Trim, so this getter returns text even when the setting is
            ' unset.
            Dim Result As String = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return Result
        End Get
        Set(value As String)
            ' The UPDATE changes only a row that already exists, so VerifySetID is called first
            ' with the id and an empty fallback value.
            Core.Setting.Service.VerifySetID(909910301, "")
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=909910301", NETCore.Database.Connection)
            Cmd.Parameters.AddWithValue("@value", Trim(value))
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property
    Public Shared Property SMTPServerPort As Integer
        Get
            Dim cmd1 As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910302", NETCore.Database.Connection)
            ' Val reads the leading digits and stops at the first other character, so '587' and
            ' '587x' both give 587, and an empty or missing value gives 0.
            Dim Result As Integer = CInt(Val(cmd1.ExecuteScalar & ""))
            NETCore.Database.Close(cmd1)
            Return Result
        End Get
        Set(value As Integer)
            Core.Setting.Service.VerifySetID(909910302, "25")
            ' value is an Integer, so Trim only turns it into digits with an optional minus sign
            ' before it goes inside the quotes.
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(value) & "' where SET_ID=909910302", NETCore.Database.Connection)
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property


    Public Shared Property SMTPServerLogin As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910303", NETCore.Database.Connection)
            Dim Result As String = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return Result
        End Get
        Set(value As String)
            Core.Setting.Service.VerifySetID(909910303, "")
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=909910303", NETCore.Database.Connection)
            Cmd.Parameters.AddWithValue("@value", Trim(value))
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property

    Public Shared Property SMTPServerPass As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910304", NETCore.Database.Connection)
            ' The password is not trimmed, unlike the other text settings, so leading and trailing
            ' spaces are kept when it is saved and read back.
            Dim Result As String = cmd.ExecuteScalar & ""
            NETCore.Database.Close(cmd)
            Return Result
        End Get
        Set(value As String)
            Core.Setting.Service.VerifySetID(909910304, "")
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=909910304", NETCore.Database.Connection)
            ' If(value, "") only replaces Nothing with an empty string; any other text is stored
            ' exactly as given.
            Cmd.Parameters.AddWithValue("@value", If(value, ""))
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property


    Public Shared Property SMTPServerMailFrom As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910305", NETCore.Database.Connection)
            Dim Result As String = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return Result
        End Get
        Set(value As String)
            Core.Setting.Service.VerifySetID(909910305, "")
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@value where SET_ID=909910305", NETCore.Database.Connection)
            Cmd.Parameters.AddWithValue("@value", Trim(value))
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)
        End Set
    End Property

    Public Shared Property UseSMTPSSL As Boolean
        Get
            Dim cmd2 As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=909910306 ", NETCore.Database.Connection)
            ' True only when the stored text is numerically 1. '0', an empty value, a missing row
            ' and text such as 'true' all read as False.
            Dim Result As Boolean = IIf(Val(cmd2.ExecuteScalar & "") = 1, True, False)
            NETCore.Database.Close(cmd2)
            Return Result

        End Get
        Set(value As Boolean)
            'pokud nebyl vytvoren prazdny radek s nastavenim
            Core.Setting.Service.VerifySetID(909910306, "0")
            ' Writes '1' or '0', which are the values the getter tests for.
            Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=909910306", NETCore.Database.Connection)
            Cmd.ExecuteNonQuery()
            NETCore.Database.Close(Cmd)

        End Set
    End Property



End Class
End Namespace
