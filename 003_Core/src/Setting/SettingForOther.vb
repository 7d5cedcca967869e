' Exposes global settings as shared properties, each bound to one fixed SET_ID row in
' Z_SYSTEM_GLOBAL_SETTING. Every getter runs one SELECT of SET_VALUE on Database.Connection and
' converts the text to the property type. Every setter first calls Service.VerifySetID with the
' same ID and a string, then runs one UPDATE of that row. Nothing is cached, so each read or write
' is its own database round trip, and each command is passed to Database.Close afterwards.
' SET_VALUE holds text in every case: integers as decimal digits, flags as 0 or 1, strings as
' given.
Imports Core.NETCore

Namespace Setting
''' <summary>
''' Has only shared members and keeps no state of its own; the table row is the only copy of each
''' value, so every caller sees whatever the last UPDATE stored.
''' </summary>
Public Class SettingForOther
    ''' <summary>
    ''' String setting on SET_ID 1990011. The getter trims surrounding spaces, so a value can read
    ''' back differently from how it was written.
    ''' </summary>
    Public Shared Property seting_Inet_AdresarAktualizacniDBCeniku() As String
        Get
            ' The with (nolock) hint lets SQL Server read SET_VALUE without taking shared locks,
            ' so the read does not wait for writers and may return a value from a transaction that
            ' has not committed. Every getter below uses the same hint.
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=1990011", Database.Connection)
            ' ExecuteScalar returns Nothing when no row has this SET_ID; concatenating with an
            ' empty string turns that into "", so a missing row reads as "" instead of raising an
            ' error. Trim then turns a stored "  abc " into "abc".
            seting_Inet_AdresarAktualizacniDBCeniku = Trim(l_SQL.ExecuteScalar & "")
            Database.Close(l_SQL)
        End Get
        Set(Value As String)
            ' Receives the row's ID and a string before the UPDATE. The UPDATE only changes an
            ' existing row: when no row has this SET_ID it affects zero rows without error, so
            ' keep this call first.
            Service.VerifySetID(1990011, " ")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=1990011", Database.Connection)
            ' If(Value, "") replaces Nothing with an empty string, so assigning Nothing stores ""
            ' and AddWithValue always receives a String. The value travels as a parameter, not
            ' inside the SQL text.
            l_SQL.Parameters.AddWithValue("@Value", If(Value, ""))
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property


    ''' <summary>
    ''' Integer settings are stored as decimal text and parsed back with Val. Because of that, any
    ''' text in SET_VALUE produces a number instead of an exception.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_MaxPocetSloupceNaStrance() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=200", Database.Connection)
            ' Val reads only the leading numeric part: "" gives 0, "12cm" gives 12 and "abc" gives
            ' 0. CInt then rounds half to even, so a stored "7.5" reads as 8 and "6.5" reads as 6.
            ' A value beyond the Integer range makes CInt throw OverflowException.
            seting_TiskCeniku_MaxPocetSloupceNaStrance = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            ' The string passed with each ID differs by property: 200 takes "4", 201 to 204 take
            ' "10", 205 and 206 take "50", and 210, 214 and 218 take "8". A new property should
            ' pass its own ID the same way.
            Service.VerifySetID(200, "4")
            ' Value is an Integer, so it is concatenated as plain decimal text. For example, 12
            ' gives SET_VALUE=12 and -3 gives SET_VALUE=-3, which is exactly the text the getter's
            ' Val parses back.
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=200", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same read and write path as SET_ID 200. The next three properties repeat it for
    ''' 202, 203 and 204.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_OkrajLevy() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=201", Database.Connection)
            seting_TiskCeniku_OkrajLevy = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(201, "10")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=201", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    Public Shared Property seting_TiskCeniku_OkrajPravy() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=202", Database.Connection)
            seting_TiskCeniku_OkrajPravy = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(202, "10")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=202", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    Public Shared Property seting_TiskCeniku_OkrajHorni() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=203", Database.Connection)
            seting_TiskCeniku_OkrajHorni = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(203, "10")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=203", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    Public Shared Property seting_TiskCeniku_OkrajSpodni() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=204", Database.Connection)
            seting_TiskCeniku_OkrajSpodni = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(204, "10")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=204", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Integer setting on SET_ID 205. Neither side checks a range, so 0 and negative values are
    ''' stored and returned unchanged.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_SirkaOECisla() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=205", Database.Connection)
            seting_TiskCeniku_SirkaOECisla = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(205, "50")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=205", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property


    ''' <summary>
    ''' Integer setting on SET_ID 206, read and written exactly like 205.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_SirkaSloupceCeny() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=206", Database.Connection)
            seting_TiskCeniku_SirkaSloupceCeny = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(206, "50")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=206", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property


    ''' <summary>
    ''' String setting on SET_ID 207, handled like 1990011: a parameterised write, Nothing stored as
    ''' "", and spaces trimmed on read.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextZahlavi() As String
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=207", Database.Connection)
            ' A stored value made only of spaces reads back as an empty string because of Trim.
            seting_TiskCeniku_TextZahlavi = Trim(l_SQL.ExecuteScalar & "")
            Database.Close(l_SQL)
        End Get
        Set(Value As String)
            Service.VerifySetID(207, " ")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=207", Database.Connection)
            l_SQL.Parameters.AddWithValue("@Value", If(Value, ""))
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property


    ''' <summary>
    ''' Boolean setting on SET_ID 208, stored as the integer 0 or 1.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_ZobrazitVZapatiCisloStranky() As Boolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=208", Database.Connection)
            ' A value counts as True only if Val parses it to exactly 1. "1", " 1" and "1.0" give
            ' True. "", "0", "2", "-1" and text such as "True" give False, because Val returns 0
            ' or a different number for them.
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_ZobrazitVZapatiCisloStranky = True
            Else
                seting_TiskCeniku_ZobrazitVZapatiCisloStranky = False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Boolean)
            Service.VerifySetID(208, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            ' True writes 1 and False writes 0, which matches the getter's test for exactly 1, so
            ' a written value reads back unchanged.
            If Value = True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=208", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Text settings 209, 213 and 217 follow the string pattern: Nothing is stored as "", the value
    ''' is passed as a parameter, and the result is trimmed on read.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextOECislo_Font() As String
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=209", Database.Connection)
            ' An empty value or a missing row is returned as "". No fallback is applied here, even
            ' though the setter passes "Arial" to Service.VerifySetID.
            seting_TiskCeniku_TextOECislo_Font = Trim(l_SQL.ExecuteScalar & "")
            Database.Close(l_SQL)
        End Get
        Set(Value As String)
            Service.VerifySetID(209, "Arial")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=209", Database.Connection)
            l_SQL.Parameters.AddWithValue("@Value", If(Value, ""))
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Integer setting on SET_ID 210, parsed with Val and then CInt, so a stored "9.5" reads back
    ''' as 10.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextOECislo_VelikostPisma() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=210", Database.Connection)
            seting_TiskCeniku_TextOECislo_VelikostPisma = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(210, "8")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=210", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Stores an Infragistics DefaultableBoolean as 0 or 1, which reduces the three-state type to
    ''' two states on both read and write.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextOECislo_Bold() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=211", Database.Connection)
            ' The getter returns only True or False, never Default: exactly 1 gives True and
            ' anything else gives False.
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextOECislo_Bold = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextOECislo_Bold = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(211, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            ' Only DefaultableBoolean.True writes 1. Both False and Default write 0, so assigning
            ' Default here reads back as False.
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=211", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same two-state mapping on SET_ID 212: True stores 1, False or Default stores 0, and
    ''' reads return only True or False.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextOECislo_Italic() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=212", Database.Connection)
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextOECislo_Italic = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextOECislo_Italic = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(212, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=212", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    '----
    Public Shared Property seting_TiskCeniku_TextMCCena_Font() As String
        Get
            ' This second group, SET_IDs 213 to 216, handles string, integer and two-state flag
            ' values the same way as 209 to 212.
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=213", Database.Connection)
            seting_TiskCeniku_TextMCCena_Font = Trim(l_SQL.ExecuteScalar & "")
            Database.Close(l_SQL)
        End Get
        Set(Value As String)
            Service.VerifySetID(213, "Arial")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=213", Database.Connection)
            l_SQL.Parameters.AddWithValue("@Value", If(Value, ""))
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Integer setting on SET_ID 214. Val stops at the first character it cannot parse, so "10pt"
    ''' reads as 10.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextMCCena_VelikostPisma() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=214", Database.Connection)
            seting_TiskCeniku_TextMCCena_VelikostPisma = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(214, "8")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=214", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Two-state flag on SET_ID 215; assigning Default here reads back as False.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextMCCena_Bold() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=215", Database.Connection)
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextMCCena_Bold = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextMCCena_Bold = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(215, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=215", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Two-state flag on SET_ID 216, mapped the same way as 215.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextMCCena_Italic() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=216", Database.Connection)
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextMCCena_Italic = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextMCCena_Italic = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(216, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=216", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    '----
    Public Shared Property seting_TiskCeniku_TextZahlavi_Font() As String
        Get
            ' This third group, SET_IDs 217 to 220, repeats the string, size and flag handling of
            ' the two groups above.
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=217", Database.Connection)
            seting_TiskCeniku_TextZahlavi_Font = Trim(l_SQL.ExecuteScalar & "")
            Database.Close(l_SQL)
        End Get
        Set(Value As String)
            Service.VerifySetID(217, "Arial")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=@Value where SET_ID=217", Database.Connection)
            l_SQL.Parameters.AddWithValue("@Value", If(Value, ""))
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Integer setting on SET_ID 218. A missing row or an empty value reads as 0 because Val("") is
    ''' 0.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextZahlavi_VelikostPisma() As Integer
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=218", Database.Connection)
            seting_TiskCeniku_TextZahlavi_VelikostPisma = CInt(Val(l_SQL.ExecuteScalar & ""))
            Database.Close(l_SQL)
        End Get
        Set(Value As Integer)
            Service.VerifySetID(218, "8")
            Dim l_SQL As New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & Value & " where SET_ID=218", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    ''' <summary>
    ''' Flag on SET_ID 219, stored as 0 or 1 and read back as True only for exactly 1.
    ''' </summary>
    Public Shared Property seting_TiskCeniku_TextZahlavi_Bold() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=219", Database.Connection)
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextZahlavi_Bold = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextZahlavi_Bold = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(219, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=219", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

    Public Shared Property seting_TiskCeniku_TextZahlavi_Italic() As Infragistics.Win.DefaultableBoolean
        Get
            Dim l_SQL As New SqlClient.SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=220", Database.Connection)
            If Val(l_SQL.ExecuteScalar & "") = 1 Then
                seting_TiskCeniku_TextZahlavi_Italic = Infragistics.Win.DefaultableBoolean.True
            Else
                seting_TiskCeniku_TextZahlavi_Italic = Infragistics.Win.DefaultableBoolean.False
            End If
            Database.Close(l_SQL)
        End Get
        Set(Value As Infragistics.Win.DefaultableBoolean)
            Service.VerifySetID(220, "0")
            Dim l_SQL As SqlClient.SqlCommand
            Dim l_Value As Integer = 0
            If Value = Infragistics.Win.DefaultableBoolean.True Then
                l_Value = 1
            Else
                l_Value = 0
            End If
            ' l_Value can only be 0 or 1, so the concatenated UPDATE always carries one of those
            ' two digits.
            l_SQL = New SqlClient.SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE=" & l_Value & " where SET_ID=220", Database.Connection)
            l_SQL.ExecuteNonQuery()
            Database.Close(l_SQL)
        End Set
    End Property

End Class
End Namespace
