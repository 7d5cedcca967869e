' Stores the call-recorder configuration as rows of Z_SYSTEM_GLOBAL_SETTING keyed by SET_ID
' 50000001 to 50000009, with one shared property per row and nothing cached, so every get and set
' is a separate query on NETCore.Database.Connection. Each getter runs a scalar SELECT of
' SET_VALUE and appends "" so that a missing row or NULL becomes an empty string. It then converts
' the text with Trim or Val and hands the command to NETCore.Database.Close. Each setter first
' calls Service.VerifySetID with the same ID and a default text, then runs an UPDATE, which
' changes nothing if no row with that SET_ID exists. Numbers are embedded in the SQL text, while
' strings go through an @Value parameter.
#Region "Nastaven"
Namespace Setting
''' <summary>
''' Nastavení pro CallRecorder
''' </summary>
Public Class SettingForCallRecorder


    ''' <summary>
    ''' Interface, v jaké se ukládají záznamy telefonie z windows do databáze
    ''' </summary>
    Public Shared Property UsedCallRecorderInterface() As Core.hardware.CallRecorder.CallRecorderType
        Get
            ' Val reads the leading number of the stored text, and the Double is converted to the
            ' enum on assignment. For example "2" gives the member whose value is 2, and an empty
            ' or missing value gives 0.
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000001", NETCore.Database.Connection)
            Dim UsedInterface As Core.hardware.CallRecorder.CallRecorderType = Val(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return UsedInterface
        End Get
        Set(ByVal Value As Core.hardware.CallRecorder.CallRecorderType)
            ' The default "0" passed here matches the 0 the getter produces for an empty value.
            Service.VerifySetID(50000001, "0")
            ' CType writes the enum's underlying integer, which the getter's Val reads back, so
            ' changing the numeric values of enum members changes the meaning of rows already
            ' stored.
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CType(Value, Integer) & "' where SET_ID = 50000001", NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property


    ''' <summary>
    ''' Ip Adresa serveru, na který se nahrávají záznamy telefonie
    ''' </summary>
    Public Shared Property CallRecorderFTPIPAdress() As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000002", NETCore.Database.Connection)
            ' Assigning to the property name inside Get sets its return value. Trim drops
            ' surrounding spaces, so a stored " " reads back as "".
            CallRecorderFTPIPAdress = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderFTPIPAdress
        End Get
        Set(ByVal Value As String)
            Service.VerifySetID(50000002, "127.0.0.1")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000002", NETCore.Database.Connection)
            ' Appending "" turns a Nothing value into an empty string before it becomes the
            ' parameter value.
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' TCP Port serveru, na kterém je FTP server
    ''' </summary>
    Public Shared Property CallRecorderFTPTCPPort() As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000003", NETCore.Database.Connection)
            ' Val returns a Double that is converted to Integer on assignment, e.g. "2121" gives
            ' 2121 and "" gives 0.
            CallRecorderFTPTCPPort = Val(cmd.ExecuteScalar & "")
            ' Empty, missing, zero or negative values fall back to 21, e.g. "" → Val 0 → 21.
            ' Values above 65535 are not limited here.
            If CallRecorderFTPTCPPort <= 0 Then CallRecorderFTPTCPPort = 21
            NETCore.Database.Close(cmd)
            Return CallRecorderFTPTCPPort
        End Get
        Set(ByVal Value As Integer)
            Service.VerifySetID(50000003, "21")
            ' The Integer is concatenated as text inside quotes, e.g. 2121 becomes
            ' SET_VALUE='2121'.
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID = 50000003", NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Uživatel na serveru, na který se to nahrávámá
    ''' </summary>
    Public Shared Property CallRecorderFTPUser() As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000004", NETCore.Database.Connection)
            CallRecorderFTPUser = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderFTPUser
        End Get
        Set(ByVal Value As String)
            ' User and password defaults are a single space, which the getter's Trim returns as
            ' "".
            Service.VerifySetID(50000004, " ")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000004", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Heslo pro FTP server, na který se nahrávají záznamy telefonie
    ''' </summary>
    Public Shared Property CallRecorderFTPPassword() As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000005", NETCore.Database.Connection)
            CallRecorderFTPPassword = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderFTPPassword
        End Get
        Set(ByVal Value As String)
            Service.VerifySetID(50000005, " ")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000005", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Ip Adresa serveru, na kterém je databáze pro zápis záznamu telefonie
    ''' </summary>
    Public Shared Property CallRecorderSQLStoreServerIPAdress() As String
        Get
            ' Same read path as the FTP address, under SET_ID 50000006. The text is returned
            ' without any check that it is an address.
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000006", NETCore.Database.Connection)
            CallRecorderSQLStoreServerIPAdress = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderSQLStoreServerIPAdress
        End Get
        Set(ByVal Value As String)
            Service.VerifySetID(50000006, "127.0.0.1")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000006", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Uživatel pro databázi pro zápis záznamu telefonie
    ''' </summary>
    Public Shared Property CallRecorderSQLStoreUser() As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000007", NETCore.Database.Connection)
            CallRecorderSQLStoreUser = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderSQLStoreUser
        End Get
        Set(ByVal Value As String)
            Service.VerifySetID(50000007, " ")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000007", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Heslo pro databázi pro zápis záznamu telefonie
    ''' </summary>
    Public Shared Property CallRecorderSQLStorePassword() As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000008", NETCore.Database.Connection)
            CallRecorderSQLStorePassword = Trim(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderSQLStorePassword
        End Get
        Set(ByVal Value As String)
            Service.VerifySetID(50000008, " ")
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 50000008", NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@Value", Value & "")
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Jak často se mají hledat nové záznamy
    ''' </summary>
    Public Shared Property CallRecorderNewRecordsCheckTime() As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 50000009", NETCore.Database.Connection)
            ' Unlike the port getter there is no fallback here: an empty or missing value gives 0,
            ' even though the setter passes "15" to VerifySetID as the default.
            CallRecorderNewRecordsCheckTime = Val(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return CallRecorderNewRecordsCheckTime
        End Get
        Set(ByVal Value As Integer)
            Service.VerifySetID(50000009, "15")
            ' The interval is written as quoted text, e.g. 15 becomes SET_VALUE='15', and the
            ' getter's Val reads it back as 15.
            Dim cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID = 50000009", NETCore.Database.Connection)
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Set
    End Property

End Class
End Namespace
#End Region
