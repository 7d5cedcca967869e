' Holds two settings in the SET_VALUE_N column of Z_SYSTEM_GLOBAL_SETTING: SET_ID 1100 for the
' licence and 1101 for the console demo text. The licence is stored encrypted, with the setter
' calling NETCore.Cryptography.Crypto.Encrypt and the getter calling Decrypt with the same key
' string. The stored value therefore only round-trips while both calls use identical key text.
' Each access is a separate query, and the setters call Service.VerifySetID with an empty default
' before their UPDATE.
Option Compare Binary
Option Explicit On

Namespace Setting
#Region "CLASS SettingSolsarel"
    ''' <summary>
    ''' Třída pro nastavení firmy Solsarel
    ''' </summary>
    Public Class SettingForSolsarel

#Region "Licence"
        Public Shared Property SolsarelLicence() As String
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE_N from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 1100", NETCore.Database.Connection)
                ' Decrypting with the key string the setter uses restores the plain licence text,
                ' provided the row was written through that setter.
                Dim OutValue As String = NETCore.Cryptography.Crypto.Decrypt(CStr(Cmd.ExecuteScalar), "ENCRYPTION_KEY_PLACEHOLDER")
                NETCore.Database.Close(Cmd)
                Return OutValue
            End Get

            Set(ByVal Value As String)
                Service.VerifySetID(1100, "")
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE_N='" & NETCore.Cryptography.Crypto.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER") & "' where SET_ID = 1100", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property
#End Region

#Region "Console"

        ''' <summary>
        ''' Demo text posielany na konzolu
        ''' </summary>
        Public Shared Property SolsarelDemoText() As String
            Get
                Dim Cmd As New SqlClient.SqlCommand("SELECT SET_VALUE_N from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 1101", NETCore.Database.Connection)
                ' The demo text is trimmed on read, so leading or trailing spaces are not kept.
                Dim OutValue As String = Trim(Cmd.ExecuteScalar & "")
                NETCore.Database.Close(Cmd)
                Return OutValue
            End Get

            Set(ByVal Value As String)
                Service.VerifySetID(1101, "")
                ' The value passes through CorrectSQLString before it is placed inside the quoted
                ' literal.
                Dim Cmd As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE_N='" & NETCore.Database.CorrectSQLString(Value) & "' where SET_ID = 1101", NETCore.Database.Connection)
                Cmd.ExecuteNonQuery()
                NETCore.Database.Close(Cmd)
            End Set
        End Property
#End Region


    End Class
#End Region


End Namespace
