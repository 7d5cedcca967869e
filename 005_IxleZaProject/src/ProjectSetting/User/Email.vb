Imports Core
Namespace ProjectSetting.User
    ''' <summary>
    ''' Per-user SMTP settings in SETTING_USER, using the same SET_IDs as System.Email plus
    ''' SET_IDUser. There is no fallback to the global values: a user without rows reads "", 0 or
    ''' False.
    ''' </summary>
    Public Class Email

        ''' <summary>
        ''' Runs six separate queries for the given IDUzivatel on every access.
        ''' </summary>
        Public Shared ReadOnly Property SMTPSetting(ByVal IDUzivatel As Integer) As Settings.SMTPSetting
            Get
                With SMTPSetting
                    ' Each member is filled by calling this class's per-field getter with the same
                    ' user ID, so each read opens and closes its own command; a write landing
                    ' between two of these reads can leave the result mixing old and new values.
                    .SMTPServer = SMTPServer(IDUzivatel)
                    .SMTPServerPort = SMTPServerPort(IDUzivatel)
                    .SMTPServerLogin = SMTPServerLogin(IDUzivatel)
                    .SMTPServerPass = SMTPServerPass(IDUzivatel)
                    .SMTPServerMailFrom = SMTPServerMailFrom(IDUzivatel)
                    ' SMTPUseSSL is filled from UseSMTPSSL, whose name has a different word order;
                    ' it is True only for a stored value that Val reads as 1.
                    .SMTPUseSSL = UseSMTPSSL(IDUzivatel)
                End With
                Return SMTPSetting
            End Get
        End Property

        ''' <summary>
        ''' Getter and setter both trim, so surrounding spaces never round-trip: writing "  host  "
        ''' stores and later returns "host".
        ''' </summary>
        Public Shared Property SMTPServer(ByVal IDUzivatel As Integer) As String
            Get
                ' A missing row for this user reads as "".
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910301 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                ' The Finally passes the command to Core.NETCore.Database.Close whether
                ' ExecuteScalar returns or throws, so an exception still reaches the caller after
                ' the close.
                Try
                    ' ExecuteScalar gives Nothing when no row matches, and appending "" turns that
                    ' into an empty string before Trim runs.
                    Return Trim(SETcmd.ExecuteScalar & "")
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Creates this user's row first, so the UPDATE has something to change.
                ProjectSetting.Service.VerifySetID(909910301, IDUzivatel, "")
                ' The update is keyed by both SET_ID and SET_IDUser, so only this user's rows
                ' change; the number of affected rows is not checked.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE=@Value where SET_ID=909910301 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                ' Trim also turns a Nothing value into "", so the parameter is never null.
                SETcmd.Parameters.AddWithValue("@Value", Trim(Value))
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        Public Shared Property SMTPServerPort(ByVal IDUzivatel As Integer) As Integer
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910302 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    ' Val turns a missing or non-numeric value into 0. "465" reads as 465.
                    Return Val(SETcmd.ExecuteScalar & "")
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' "25" lands only in a newly created row and is overwritten at once by the UPDATE.
                ProjectSetting.Service.VerifySetID(909910302, IDUzivatel, "25")
                ' The Integer is turned into text by Trim and written as a literal, so 587 becomes
                ' '587', which the getter's Val reads back as 587; a negative number such as -1
                ' round-trips as -1 too.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE='" & Trim(value) & "' where SET_ID=909910302 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Same trim-on-read and trim-on-write rule as SMTPServer, under this field's own SET_ID.
        ''' </summary>
        Public Shared Property SMTPServerLogin(ByVal IDUzivatel As Integer) As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910303 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    Return Trim(SETcmd.ExecuteScalar & "")
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal value As String)
                ProjectSetting.Service.VerifySetID(909910303, IDUzivatel, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE=@Value where SET_ID=909910303 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                SETcmd.Parameters.AddWithValue("@Value", Trim(value))
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        Public Shared Property SMTPServerPass(ByVal IDUzivatel As Integer) As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910304 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    Return SETcmd.ExecuteScalar & ""
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal value As String)
                ProjectSetting.Service.VerifySetID(909910304, IDUzivatel, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE=@Value where SET_ID=909910304 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                ' Written untrimmed, and the getter reads it untrimmed, so surrounding spaces are
                ' kept when the value is read back.
                SETcmd.Parameters.AddWithValue("@Value", value & "")
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Trimmed on both read and write, like SMTPServer; an empty result means this user has no
        ''' sender value stored.
        ''' </summary>
        Public Shared Property SMTPServerMailFrom(ByVal IDUzivatel As Integer) As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910305 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    Return Trim(SETcmd.ExecuteScalar & "")
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal value As String)
                ' The empty default only matters if the row is new; the trimmed value then
                ' replaces it.
                ProjectSetting.Service.VerifySetID(909910305, IDUzivatel, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE=@Value where SET_ID=909910305 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                SETcmd.Parameters.AddWithValue("@Value", Trim(value))
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        Public Shared Property UseSMTPSSL(ByVal IDUzivatel As Integer) As Boolean
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=909910306  AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                ' lb starts False and changes only when the stored text parses to exactly 1, so
                ' "1.0" gives True while "2" or "true" stay False.
                Dim lb As Boolean
                Try
                    ' Only a stored 1 is True. Anything else, or no row, is False.
                    If Val(SETcmd.ExecuteScalar & "") = 1 Then lb = True Else lb = False
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
                ' The Finally has already closed the command by the time the flag is returned.
                Return lb
            End Get
            Set(ByVal value As Boolean)
                ' A newly created row starts as "0", meaning off, and the UPDATE below then sets
                ' the requested value.
                ProjectSetting.Service.VerifySetID(909910306, IDUzivatel, "0")
                ' Stored as "1" or "0" to match the getter.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=909910306 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Flag for sending info emails, stored only per user. Its SET_ID 969910306 differs from
        ''' the SSL flag's 909910306 in one digit.
        ''' </summary>
        Public Shared Property SendInfoEmail(ByVal IDUzivatel As Integer) As Boolean
            Get
                ' Same parse rule as UseSMTPSSL: Val of the stored text must equal 1, so "1.0"
                ' counts as True but "yes" does not.
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_USER with (nolock) where SET_ID=969910306  AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Dim lb As Boolean
                Try
                    ' Reads False until the user has a row holding 1.
                    If Val(SETcmd.ExecuteScalar & "") = 1 Then lb = True Else lb = False
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
                Return lb
            End Get
            Set(ByVal value As Boolean)
                ' A new row starts at "0", which means off.
                ProjectSetting.Service.VerifySetID(969910306, IDUzivatel, "0")
                ' IIf yields 1 or 0, written as '1' or '0', which the getter's Val maps back to
                ' True or False.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_USER SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=969910306 AND SET_IDUser=" & IDUzivatel, Core.NETCore.Database.Connection)
                Try
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property
    End Class
End Namespace
