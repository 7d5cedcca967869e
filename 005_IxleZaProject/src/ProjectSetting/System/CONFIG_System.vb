' Stores and reads a web service address and SMTP mail settings as rows of SETTING_Global, one row
' per fixed SET_ID, and checks whether a string is a URL. Every setter first calls
' Service.VerifySetID so the row exists, then issues an UPDATE on the shared connection from
' Core.NETCore.Database. Every getter reads its row back with ExecuteScalar. Email.SMTPSetting
' gathers the six email properties into one Settings.SMTPSetting value. Nothing is cached in
' memory, so each property access goes to the database.
Imports Core
Imports System.Runtime.InteropServices
Namespace ProjectSetting.System

    Public Class WebService
        ''' <summary>
        ''' VBByRefStr marshals the VB string as an ANSI buffer passed by reference, as the ANSI
        ''' entry point PathIsURLA expects.
        ''' </summary>
        <DllImport("shlwapi", EntryPoint:="PathIsURLA", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Private Shared Function PathIsURL(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszPath As String) As Long
        End Function

        Public Shared Function VerifyIsStringURL(ByVal sPath As String) As Boolean
            ' Returns True if URL
            Try
                ' The result is declared as a 64-bit Long, but the native result is a 32-bit BOOL.
                ' Masking keeps only the low 32 bits, so any nonzero native result counts as a
                ' URL.
                If (PathIsURL(sPath) And &HFFFFFFFFL) > 0 Then
                    VerifyIsStringURL = True
                Else
                    VerifyIsStringURL = False
                End If
            Catch
                ' If the native call fails, for example because shlwapi cannot be loaded, the
                ' check falls back to the .NET parser. Only absolute URIs pass, so "host/path"
                ' without a scheme returns False.
                VerifyIsStringURL = Uri.IsWellFormedUriString(Trim(sPath), UriKind.Absolute)
            End Try
        End Function

        Public Shared Property WebServiceURL() As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand()
                Try
                    SETcmd.CommandText = "SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=808810301"
                    SETcmd.Connection = Core.NETCore.Database.Connection
                    ' Appending "" turns a missing row or NULL into an empty string.
                    Return Trim(SETcmd.ExecuteScalar & "")
                Catch
                    ' Any read error also yields "", so callers cannot tell a failure from an
                    ' unset value.
                    Return ""
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Get
            Set(ByVal value As String)
                ' This call sits outside Try, so its errors reach the caller as well. It must run
                ' first, or the UPDATE below would match no row.
                Service.VerifySetID(808810301, "")
                Dim SETcmd As New SqlClient.SqlCommand()
                Try
                    Dim ls As String = Trim(value)
                    ' One trailing slash is removed: "x/svc/" becomes "x/svc", but "x//" becomes
                    ' only "x/".
                    If ls.EndsWith("/") Then ls = Mid(ls, 1, ls.Length - 1)
                    SETcmd.CommandText = "UPDATE SETTING_Global SET SET_VALUE=@Value where SET_ID=808810301"
                    SETcmd.Parameters.AddWithValue("@Value", ls)
                    SETcmd.Connection = Core.NETCore.Database.Connection
                    ' Errors here are passed on to the caller, so it can tell whether the value was
                    ' stored.
                    SETcmd.ExecuteNonQuery()
                Finally
                    Core.NETCore.Database.Close(SETcmd)
                End Try
            End Set
        End Property
    End Class
 
    Public Class Email
        ''' <summary>
        ''' Each access runs six separate queries through the getters below, one per field.
        ''' </summary>
        Public Shared ReadOnly Property SMTPSetting() As Settings.SMTPSetting
            Get
                With SMTPSetting
                    .SMTPServer = SMTPServer
                    .SMTPServerPort = SMTPServerPort
                    .SMTPServerLogin = SMTPServerLogin
                    .SMTPServerPass = SMTPServerPass
                    .SMTPServerMailFrom = SMTPServerMailFrom
                    .SMTPUseSSL = UseSMTPSSL
                End With
                Return SMTPSetting
            End Get
        End Property

        Public Shared Property SMTPServer() As String
            Get
                ' None of the email getters has a Try block, so database errors propagate to the
                ' caller.
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910301", Core.NETCore.Database.Connection)
                Dim ls As String = Trim(SETcmd.ExecuteScalar & "")
                Core.NETCore.Database.Close(SETcmd)
                Return ls
            End Get
            Set(ByVal value As String)
                Service.VerifySetID(909910301, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE=@Value where SET_ID=909910301", Core.NETCore.Database.Connection)
                SETcmd.Parameters.AddWithValue("@Value", Trim(value))
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property

        Public Shared Property SMTPServerPort() As Integer
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910302", Core.NETCore.Database.Connection)
                ' Val reads the leading number. An empty value gives 0, and "587abc" gives 587.
                Dim ls As Integer = Val(SETcmd.ExecuteScalar & "")
                Core.NETCore.Database.Close(SETcmd)
                Return ls
            End Get
            Set(ByVal value As Integer)
                ' "25" is written only when the row does not exist yet. The UPDATE then replaces
                ' it with the given value.
                Service.VerifySetID(909910302, "25")
                ' The value is an Integer, so the text put into the statement contains only its
                ' digits.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE='" & Trim(value) & "' where SET_ID=909910302", Core.NETCore.Database.Connection)
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property

        Public Shared Property SMTPServerLogin() As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910303", Core.NETCore.Database.Connection)
                Dim ls As String = Trim(SETcmd.ExecuteScalar & "")
                Core.NETCore.Database.Close(SETcmd)
                Return ls
            End Get
            Set(ByVal value As String)
                Service.VerifySetID(909910303, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE=@Value where SET_ID=909910303", Core.NETCore.Database.Connection)
                SETcmd.Parameters.AddWithValue("@Value", Trim(value))
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property

        Public Shared Property SMTPServerPass() As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910304", Core.NETCore.Database.Connection)
                Dim ls As String = SETcmd.ExecuteScalar & ""
                Core.NETCore.Database.Close(SETcmd)
                Return ls
            End Get
            Set(ByVal value As String)
                Service.VerifySetID(909910304, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE=@Value where SET_ID=909910304", Core.NETCore.Database.Connection)
                ' The password is stored untrimmed, and the getter returns it untrimmed, so leading
                ' or trailing spaces come back.
                SETcmd.Parameters.AddWithValue("@Value", value & "")
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property

        Public Shared Property SMTPServerMailFrom() As String
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910305", Core.NETCore.Database.Connection)
                Dim ls As String = Trim(SETcmd.ExecuteScalar & "")
                Core.NETCore.Database.Close(SETcmd)
                Return ls
            End Get
            Set(ByVal value As String)
                Service.VerifySetID(909910305, "")
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE=@Value where SET_ID=909910305", Core.NETCore.Database.Connection)
                SETcmd.Parameters.AddWithValue("@Value", Trim(value))
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property

        Public Shared Property UseSMTPSSL() As Boolean
            Get
                Dim SETcmd As New SqlClient.SqlCommand("SELECT SET_VALUE from SETTING_Global with (nolock) where SET_ID=909910306 ", Core.NETCore.Database.Connection)
                Dim lb As Boolean
                ' Only a numeric value of 1 means True. "1.0" is also True, while "true" gives Val
                ' 0 and so False.
                If Val(SETcmd.ExecuteScalar & "") = 1 Then lb = True Else lb = False
                Core.NETCore.Database.Close(SETcmd)
                Return lb
            End Get
            Set(ByVal value As Boolean)
                Service.VerifySetID(909910306, "0")
                ' Storing 1 or 0 matches the getter's test and the "0" default written by
                ' VerifySetID.
                Dim SETcmd As New SqlClient.SqlCommand("UPDATE SETTING_Global SET SET_VALUE='" & IIf(value, 1, 0) & "' where SET_ID=909910306", Core.NETCore.Database.Connection)
                SETcmd.ExecuteNonQuery()
                Core.NETCore.Database.Close(SETcmd)
            End Set
        End Property
    End Class
End Namespace
