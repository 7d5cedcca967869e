Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.WorldRegions
Imports Core.Periody

Namespace Setting


#Region " Nastavení pro kurzy měn"

''' <summary>
''' Main currency and exchange rate period settings, each kept as one SET_ID row.
''' </summary>
Public Class SettingForMenaKurz

    ''' <summary>
    ''' Reads and writes the row with SET_ID 8 of Z_SYSTEM_GLOBAL_SETTING through the shared
    ''' Database.Connection.
    ''' </summary>
    Public Shared Property HlavniObchodniMena() As Integer
        Get
            Dim cmd As SqlCommand
            Dim cislo As Integer
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=8", Database.Connection)
            ' ExecuteScalar yields Nothing when no row matches, and appending "" turns that into
            ' an empty string, so Val returns 0 instead of failing; a stored "12" gives 12.
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            ' Zero, negative or a missing row give -1, meaning no main currency is set.
            ' BankovniUcet uses this value in its last fallback.
            If cislo <= 0 Then cislo = -1
            ' The value is already copied into cislo, so closing the command here does not affect
            ' what is returned.
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Integer)
            ' The default passed here is "-1", the same value the getter returns when nothing is
            ' set.
            Service.VerifySetID(8, "-1")
            ' Trim turns the Integer into text, and the getter's Val parses that text back into a
            ' number.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Trim(Value) & "' where SET_ID=8", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same read, fallback and write pattern as HlavniObchodniMena, but under SET_ID
    ''' 19900119.
    ''' </summary>
    Public Shared Property ObdobiKurzu() As Periody.Enums.Perioda
        Get
            Dim cmd As SqlCommand
            Dim cislo As Periody.Enums.Perioda
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=19900119", Database.Connection)
            ' CInt gives an Integer that is assigned to the enum variable without checking
            ' membership, so any positive stored number is returned unchanged.
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            ' Zero, negative or a missing row fall back to Den.
            If cislo <= 0 Then cislo = Periody.Enums.Perioda.Den
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As Periody.Enums.Perioda)
            ' The default passed here is "4", while the getter's own fallback is Den.
            Service.VerifySetID(19900119, "4")
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & Value & "' where SET_ID=19900119", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Stored under SET_ID 199001201 as the text 1 or 0.
    ''' </summary>
    Public Shared Property DynamicRate() As Boolean
        Get
            Dim cmd As SqlCommand
            Dim Used As Boolean

            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=199001201", Database.Connection)
            ' Only a stored 1 enables dynamic rates.
            Used = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Database.Close(cmd)

            Return Used
        End Get

        Set(ByVal Value As Boolean)
            Service.VerifySetID(199001201, "0")
            ' IIf picks 1 or 0, which concatenation writes as "1" or "0", the exact values the
            ' getter's test expects.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & IIf(Value = True, 1, 0) & "' where SET_ID=199001201", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Stored under SET_ID 19900122. Unlike the other getters, only a zero result triggers the
    ''' fallback.
    ''' </summary>
    Public Shared Property DynamicRateType() As ExchangeRates.ExchangeRatePeriodSelection
        Get
            Dim cmd As SqlCommand
            Dim cislo As ExchangeRates.ExchangeRatePeriodSelection
            cmd = New SqlCommand("SELECT SET_VALUE from Z_SYSTEM_GLOBAL_SETTING with (nolock) where SET_ID=19900122", Database.Connection)
            cislo = CInt(Val(cmd.ExecuteScalar & ""))
            ' Only 0 or a missing row is replaced by FirstDayCurrentPeriod. Negative stored values
            ' are returned unchanged.
            If cislo = 0 Then cislo = ExchangeRates.ExchangeRatePeriodSelection.FirstDayCurrentPeriod
            Database.Close(cmd)

            Return cislo
        End Get

        Set(ByVal Value As ExchangeRates.ExchangeRatePeriodSelection)
            Service.VerifySetID(19900122, 1)
            ' CInt writes the enum member's numeric value, which the getter reads back through
            ' Val.
            Dim cmd As New SqlCommand("UPDATE Z_SYSTEM_GLOBAL_SETTING SET SET_VALUE='" & CInt(Value) & "' where SET_ID=19900122", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property



End Class

#End Region

End Namespace
