' Keeps the TecDoc options as rows of Z_SYSTEM_GLOBAL_SETTING, SET_IDs 60000001 to 60000008 plus
' 60000108. Each is read with a scalar SELECT of SET_VALUE and written with an UPDATE after
' Service.VerifySetID is given the ID and a default text. Text settings are trimmed on read and
' written through an @Value parameter. Boolean settings are stored as 1 or 0 and read as True only
' when the stored text parses to the number 1. Nothing is cached, so every property access is its
' own database query.
Option Explicit On

Namespace Setting
#Region "CLASS SettingForTecDoc"
    ''' <summary>
    ''' Třída pro nastavení tecdoc, kterou vratím z funkce pro vyhledávání
    ''' Závislé na projektu
    ''' </summary>
    Public Class SettingForTecDoc

#Region "Enumy provazane s DB"
        ''' <summary>
        ''' Druh TecDocu 
        ''' </summary>
        Public Enum TecDocModes
            ''' <summary>
            ''' The explicit values fix the integer each mode converts to, so a stored or compared
            ''' number keeps its meaning if members are reordered.
            ''' </summary>
            Service = 0
            ServicePilot = 1
        End Enum
#End Region

#Region "GLOBAL"
        ''' <summary>
        ''' Jaký tým otvírat po autorizaci
        ''' </summary>
        Public Shared Property Provider() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000001", NETCore.Database.Connection)
                ' Appending "" makes a missing row or NULL an empty string, so the result is never
                ' Nothing.
                Dim GetProvider As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetProvider
            End Get
            Set(ByVal Value As String)
                ' The default "0" handed to VerifySetID is plain text for this string setting. The
                ' getter returns it as "0", not as a number.
                Service.VerifySetID(60000001, "0")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000001", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property


        ''' <summary>
        ''' Jaký language otvírat po autorizaci
        ''' </summary>
        Public Shared Property Lang() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000002", NETCore.Database.Connection)
                Dim GetLang As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetLang
            End Get
            Set(ByVal Value As String)
                ' "cs" is only the default given to VerifySetID. The getter itself has no fallback
                ' and returns "" for an empty value.
                Service.VerifySetID(60000002, "cs")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000002", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

        ''' <summary>
        ''' Jaký stát otvírat po autorizaci
        ''' </summary>
        Public Shared Property Country() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000003", NETCore.Database.Connection)
                Dim GetCountry As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetCountry
            End Get
            Set(ByVal Value As String)
                ' The same pattern applies with default "CZ": an empty stored value still reads
                ' back as "".
                Service.VerifySetID(60000003, "CZ")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000003", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property


        ''' <summary>
        ''' Jaká země se bude později sjednocovat
        ''' </summary>
        Public Shared Property CountryGroup() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000004", NETCore.Database.Connection)
                Dim GetCountryGroup As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetCountryGroup
            End Get
            Set(ByVal Value As String)
                ' Default "EG" is passed as text. As with the other string settings, the getter
                ' returns whatever the row holds, trimmed.
                Service.VerifySetID(60000004, "EG")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000004", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property


        ''' <summary>
        ''' Jestli se budou vyuzivat brands
        ''' </summary>
        Public Shared Property UseBrandsFilter() As Boolean
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000005", NETCore.Database.Connection)
                Dim UseAlternativeSearching As Boolean
                ' Only text that parses to the number 1 gives True. For example "1", " 1" and
                ' "1.0" → True, while "", "0", "2" and "true" → False.
                If Val(iCommand.ExecuteScalar & "") = 1 Then UseAlternativeSearching = True Else UseAlternativeSearching = False
                NETCore.Database.Close(iCommand)
                Return UseAlternativeSearching
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(60000005, "0")
                Dim Rtn As Integer = 0
                ' Booleans are stored as 1 or 0 to match the getter's test for 1.
                If Value = True Then Rtn = 1 Else Rtn = 0
                ' The number goes into the SQL unquoted, e.g. SET_VALUE=1, unlike the quoted or
                ' parameterised text settings.
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Rtn & " where SET_ID = 60000005", NETCore.Database.Connection)
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

        ''' <summary>
        ''' Jestli se budou vyuzivat provazani tecdocu uvnitr Next@Is
        ''' </summary>
        Public Shared Property UseTecDocInsideInformationSystem() As Boolean
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000006", NETCore.Database.Connection)
                Dim UseAlternativeSearching As Boolean
                ' Same rule as the brands flag: only a value parsing to 1 enables linking.
                If Val(iCommand.ExecuteScalar & "") = 1 Then UseAlternativeSearching = True Else UseAlternativeSearching = False
                NETCore.Database.Close(iCommand)
                Return UseAlternativeSearching
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(60000006, "0")
                Dim Rtn As Integer = 0
                If Value = True Then Rtn = 1 Else Rtn = 0
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Rtn & " where SET_ID = 60000006", NETCore.Database.Connection)
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

        ''' <summary>
        ''' Jestli je aktivní TecDoc přes Eshop
        ''' </summary>
        Public Shared Property ActiveTecDocAccessViaEshop() As Boolean
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000007", NETCore.Database.Connection)
                ' Assigning to the property name sets the return value, using the same 1-only rule
                ' as the other flags.
                If Val(iCommand.ExecuteScalar & "") = 1 Then ActiveTecDocAccessViaEshop = True Else ActiveTecDocAccessViaEshop = False
                NETCore.Database.Close(iCommand)
                Return ActiveTecDocAccessViaEshop
            End Get
            Set(ByVal Value As Boolean)
                Service.VerifySetID(60000007, "0")
                Dim Rtn As Integer = 0
                If Value = True Then Rtn = 1 Else Rtn = 0
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Rtn & " where SET_ID = 60000007", NETCore.Database.Connection)
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property


        ''' <summary>
        ''' URL pro přístup k TecDocu přes DataSupplier
        ''' </summary>
        Public Shared Property IxlezaEshopURL() As String
            Get
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000008", NETCore.Database.Connection)
                Dim GetEshopURL As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetEshopURL
            End Get
            Set(ByVal Value As String)
                ' The URL default is empty text, and the getter returns "" when no URL is stored.
                Service.VerifySetID(60000008, "")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000008", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property

        ''' <summary>
        ''' URL pro přístup k TecDocu přes DataSupplier
        ''' </summary>
        Public Shared Property IxlezaCustomURL() As String
            Get
                ' This setting uses SET_ID 60000108, outside the 6000000x run of its neighbours,
                ' so IDs cannot be derived from the order of the properties.
                Dim iCommand As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID = 60000108", NETCore.Database.Connection)
                Dim GetCustomURL As String = Trim(iCommand.ExecuteScalar & "")
                NETCore.Database.Close(iCommand)
                Return GetCustomURL
            End Get
            Set(ByVal Value As String)
                ' VerifySetID and the UPDATE must use the same 60000108 as the getter, or the
                ' setter and getter would address different rows.
                Service.VerifySetID(60000108, "")
                Dim iCommand As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID = 60000108", NETCore.Database.Connection)
                iCommand.Parameters.AddWithValue("@Value", Value & "")
                iCommand.ExecuteNonQuery()
                NETCore.Database.Close(iCommand)
            End Set
        End Property


        ''' <summary>
        ''' Jaký typ TecDocu se používá
        ''' </summary>
        Public Shared Property TecDocMode() As TecDocModes
            Get
                Return TecDocModes.Service
            End Get
            Set(ByVal value As TecDocModes)
            End Set
        End Property

#End Region

    End Class
#End Region
End Namespace
