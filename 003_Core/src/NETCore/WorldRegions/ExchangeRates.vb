' Looks up exchange rates for a currency ID in the GLOBAL_KurzyMen tables, using
' Database.Connection, and returns structures whose Valid flag separates stored rates from the
' fallback value 1. The main GetExchnageRate overload works by period type (Den, Mesic, Ctvrtleti,
' Rok, Tyden). When the DynamicRate setting is off it reads a row of GLOBAL_KurzyMen_Platne
' matched by period fields. When it is on it first finds a date in GLOBAL_KurzyMen, chosen by
' DynamicRateType, and then reads Kurz and Kurz_Mnozstvi for that day. The base rate is Kurz /
' Kurz_Mnozstvi, and the private coefficient helpers scale it into KurzProdej and KurzNakup. The
' week helpers number weeks with the Gregorian calendar, FirstFourDayWeek and Monday as the first
' day.
Namespace NETCore.WorldRegions
    Public Class ExchangeRates

#Region "Structs"
        ''' <summary>
        ''' Result of GetExchnageRate. When Valid is False, all three rates hold the fallback 1, so
        ''' callers must check Valid to tell a stored rate of 1 from a missing one.
        ''' </summary>
        Public Structure ExchnageRate
            Public KurzNakup As Double
            Public KurzZaklad As Double
            Public KurzProdej As Double
            Public Valid As Boolean
        End Structure

        ''' <summary>
        ''' Filled only by GetExchnageRateCNB. Kurz is Kurz / Kurz_Mnozstvi and Koeficient is its
        ''' reciprocal.
        ''' </summary>
        Public Structure ExchnageRateSimple
            Public Koeficient As Double
            Public Kurz As Double
            Public Valid As Boolean
        End Structure
#End Region


#Region "Constants"
        ''' <summary>
        ''' Picks which date the dynamic branch of GetExchnageRate uses: the earliest stored date in
        ''' the period that contains Datum, or the latest stored date in the period before it.
        ''' </summary>
        Public Enum ExchangeRatePeriodSelection
            FirstDayCurrentPeriod = 1
            LastDayPreviousPeriod = 2
        End Enum

        ''' <summary>
        ''' The period type comes from the ObdobiKurzu setting, so the same date can give different
        ''' rates when that setting changes.
        ''' </summary>
        Public Shared Function GetExchnageRate(IDCurrency As Integer, Datum As Date) As ExchnageRate
            Return GetExchnageRate(IDCurrency, Core.Setting.SettingForMenaKurz.ObdobiKurzu, Datum)
        End Function

        Public Shared Function GetExchnageRate(IDCurrency As Integer) As ExchnageRate
            Return GetExchnageRate(IDCurrency, Core.Setting.SettingForMenaKurz.ObdobiKurzu, Now)
        End Function

        Public Shared Function GetExchnageRate(IDCurrency As Integer, Obdobi As Core.Periody.Enums.Perioda) As ExchnageRate
            Return GetExchnageRate(IDCurrency, Obdobi, Now)
        End Function

        ''' <summary>
        ''' Reads the raw GLOBAL_KurzyMen row for the calendar day of Datum, matching day, month and
        ''' year separately so any time part is ignored. Only the first row returned is used.
        ''' Example: Kurz 50 with Kurz_Mnozstvi 100 gives Kurz 0.5 and Koeficient 2.
        ''' </summary>
        Public Shared Function GetExchnageRateCNB(IDCurrency As Integer, Datum As Date) As ExchnageRateSimple
            Dim oCmd As New SqlClient.SqlCommand("SELECT     " & _
               "*   " & _
               "FROM       GLOBAL_KurzyMen " & _
               "WHERE      Day(Datum)=" & Datum.Day & _
               " AND            Month(Datum)=" & Datum.Month & _
               " AND            Year(Datum)=" & Datum.Year & _
               "            AND ID_Mena=" & IDCurrency _
           , Database.Connection)

            ' The reader runs on the shared Database.Connection and is released through
            ' Database.Close once the fields are read.
            Dim oRead As SqlClient.SqlDataReader = oCmd.ExecuteReader

            If oRead.Read Then
                GetExchnageRateCNB.Koeficient = cSysnum(Trim(oRead!Kurz_Mnozstvi & "")) / cSysnum(Trim(oRead!Kurz & ""))
                GetExchnageRateCNB.Kurz = cSysnum(Trim(oRead!Kurz & "")) / cSysnum(Trim(oRead!Kurz_Mnozstvi & ""))
                GetExchnageRateCNB.Valid = True
            Else
                ' With no row for that day, both values are 1 and Valid is False.
                GetExchnageRateCNB.Koeficient = 1
                GetExchnageRateCNB.Kurz = 1
                GetExchnageRateCNB.Valid = False
            End If

            Database.Close(oRead, oCmd)
        End Function


        ''' <summary>
        ''' Main lookup; the other GetExchnageRate overloads delegate here. The query is chosen by
        ''' Obdobi and the two dynamic-rate settings, then one reader turns the matching row into
        ''' the three rates. A missing row, a failed query or a zero rate all give rates of 1 with
        ''' Valid False.
        ''' </summary>
        Public Shared Function GetExchnageRate(IDCurrency As Integer, Obdobi As Core.Periody.Enums.Perioda, Datum As Date) As ExchnageRate
            ' Both settings are read once per call, so a settings change affects only later calls.
            Dim dynamicRate As Boolean = Core.Setting.SettingForMenaKurz.DynamicRate
            Dim dynamicRateType As ExchangeRatePeriodSelection = Core.Setting.SettingForMenaKurz.DynamicRateType

            ' Datum2 keeps the caller's date for the static queries, while the dynamic branches
            ' may shift Datum backwards.
            Dim Datum2 As Date
            Dim Data As Object
            Dim cmd As New SqlClient.SqlCommand()
            Dim read As SqlClient.SqlDataReader = Nothing

            cmd.Connection = Database.Connection
            Try
                Datum2 = Datum

                ' An Obdobi value outside the five cases leaves CommandText empty. ExecuteReader
                ' then throws, and the Catch block returns the fallback.
                Select Case Obdobi
                    Case Core.Periody.Enums.Perioda.Den
                        If dynamicRate = False Then
                            ' Static day rate: the row with ID_TypObdobi for Den whose D, M and R
                            ' columns equal the day, month and year of the date.
                            cmd.CommandText = "SELECT " & _
                                    "    *  " & _
                                    " FROM " & _
                                    "         GLOBAL_KurzyMen_Platne" & _
                                    " WHERE " & _
                                    "      ID_TypObdobi=" & Core.Periody.Enums.Perioda.Den & _
                                    " AND " & _
                                    "                   D=" & Datum2.Day & _
                                    " AND " & _
                                    "                   M=" & Datum2.Month & _
                                    " AND " & _
                                    "                   R=" & Datum2.Year & _
                                    " AND " & _
                                    "                   ID_Mena=" & IDCurrency
                        Else
                            ' Both selections search only one calendar day: the date itself, or
                            ' the day before it. If no rate is stored for that exact day, the
                            ' scalar is NULL and the call falls back.
                            Select Case dynamicRateType
                                Case ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                                    cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where Day(Datum)=" & Datum.Day & " AND month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                Case ExchangeRatePeriodSelection.LastDayPreviousPeriod
                                    Datum = Datum.AddDays(-1)
                                    cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where Day(Datum)=" & Datum.Day & " AND month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                            End Select

                            ' MIN or MAX over no matching rows yields NULL, which arrives as
                            ' DBNull. Exit Try then skips the reader and leaves all three rates at
                            ' their default 0.
                            Data = cmd.ExecuteScalar
                            If IsDBNull(Data) Then
                                Exit Try
                            End If
                            ' Data holds the date found above as an Object, so .Day, .Month and
                            ' .Year are resolved late. The second query matches the whole calendar
                            ' day of that date.
                            cmd.CommandText = "SELECT Kurz, Kurz_Mnozstvi  FROM GLOBAL_KurzyMen where Day(Datum)=" & Data.Day & " AND month(Datum)=" & Data.Month & " AND Year(Datum)=" & Data.Year & " AND ID_Mena=" & IDCurrency
                        End If

                    ' Static month rate: the row with ID_TypObdobi for Mesic that matches M and R
                    ' only.
                    Case Core.Periody.Enums.Perioda.Mesic
                        If dynamicRate = False Then
                            cmd.CommandText = "SELECT " & _
                            "    *  " & _
                            " FROM" & _
                            "         GLOBAL_KurzyMen_Platne" & _
                            " WHERE " & _
                            "      ID_TypObdobi=" & Core.Periody.Enums.Perioda.Mesic & _
                            " AND " & _
                            "                   M=" & Datum2.Month & _
                            " AND " & _
                            "                   R=" & Datum2.Year & _
                            " AND " & _
                            "                   ID_Mena=" & IDCurrency
                        Else
                            ' FirstDayCurrentPeriod takes the earliest stored date in the month of
                            ' Datum. LastDayPreviousPeriod steps back one month and takes the
                            ' latest stored date there. AddMonths crosses year ends, so month 1
                            ' searches month 12 of the year before.
                            Select Case dynamicRateType
                                Case ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                                    cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where  month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                Case ExchangeRatePeriodSelection.LastDayPreviousPeriod
                                    Datum = Datum.AddMonths(-1)
                                    cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where  month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                            End Select

                            Data = cmd.ExecuteScalar
                            If IsDBNull(Data) Then
                                Exit Try
                            End If
                            cmd.CommandText = "SELECT Kurz, Kurz_Mnozstvi  FROM GLOBAL_KurzyMen where Day(Datum)=" & Data.Day & " AND month(Datum)=" & Data.Month & " AND Year(Datum)=" & Data.Year & " AND ID_Mena=" & IDCurrency
                        End If

                    ' Static quarter rate: Q is compared with the value
                    ' Core.Periody.UI.MesicToCtvrtleti returns for the month, together with R.
                    Case Core.Periody.Enums.Perioda.Ctvrtleti
                        If dynamicRate = False Then
                            cmd.CommandText = "SELECT " & _
                            "    *  " & _
                            " FROM" & _
                            "         GLOBAL_KurzyMen_Platne" & _
                            " WHERE " & _
                            "      ID_TypObdobi=" & Core.Periody.Enums.Perioda.Ctvrtleti & _
                            " AND " & _
                            "                   Q=" & Core.Periody.UI.MesicToCtvrtleti(Datum2.Month) & _
                            " AND " & _
                            "                   R=" & Datum2.Year & _
                            " AND " & _
                            "                   ID_Mena=" & IDCurrency

                        Else
                            Select Case dynamicRateType
                                Case ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                                    ' The month is mapped to its quarter's month range (1–3, 4–6,
                                    ' 7–9 or 10–12) within the year of Datum.
                                    Select Case Datum.Month
                                        Case 1, 2, 3
                                            cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=1 AND month(Datum)<=3 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 4, 5, 6
                                            cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=4 AND month(Datum)<=6 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 7, 8, 9
                                            cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=7 AND month(Datum)<=9 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 10, 11, 12
                                            cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=10 AND month(Datum)<=12 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                    End Select

                                Case ExchangeRatePeriodSelection.LastDayPreviousPeriod

                                    ' Going back three months always lands in the previous quarter
                                    ' and rolls the year when needed. Example: month 2 becomes
                                    ' month 11 of the year before, so the latest stored date in
                                    ' months 10–12 of that year is used.
                                    Datum = Datum.AddMonths(-3)
                                    Select Case Datum.Month
                                        Case 1, 2, 3
                                            cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=1 AND month(Datum)<=3 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 4, 5, 6
                                            cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=4 AND month(Datum)<=6 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 7, 8, 9
                                            cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=7 AND month(Datum)<=9 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                        Case 10, 11, 12
                                            cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where month(Datum)>=10 AND month(Datum)<=12 AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                    End Select
                            End Select

                            Data = cmd.ExecuteScalar
                            If IsDBNull(Data) Then
                                Exit Try
                            End If

                            cmd.CommandText = "SELECT Kurz, Kurz_Mnozstvi  FROM GLOBAL_KurzyMen where Day(Datum)=" & Data.Day & " AND month(Datum)=" & Data.Month & " AND Year(Datum)=" & Data.Year & " AND ID_Mena=" & IDCurrency
                        End If
                    ' Static year rate: the row with ID_TypObdobi for Rok that matches R only.
                    Case Core.Periody.Enums.Perioda.Rok
                        If dynamicRate = False Then
                            cmd.CommandText = "SELECT " & _
                            "    *  " & _
                            " FROM" & _
                            "         GLOBAL_KurzyMen_Platne" & _
                            " WHERE " & _
                            "      ID_TypObdobi=" & Core.Periody.Enums.Perioda.Rok & _
                            " AND " & _
                            "                   R=" & Datum2.Year & _
                            " AND " & _
                            "                   ID_Mena=" & IDCurrency
                        Else
                            Select Case dynamicRateType
                                Case ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                                    ' Earliest stored date in the year of Datum, or, after going
                                    ' back one year, the latest stored date in the year before.
                                    cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                                Case ExchangeRatePeriodSelection.LastDayPreviousPeriod
                                    Datum = Datum.AddYears(-1)
                                    cmd.CommandText = "SELECT max(Datum) as Datum  FROM GLOBAL_KurzyMen where Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                            End Select

                            Data = cmd.ExecuteScalar
                            If IsDBNull(Data) Then
                                Exit Try
                            End If

                            cmd.CommandText = "SELECT Kurz, Kurz_Mnozstvi  FROM GLOBAL_KurzyMen where Day(Datum)=" & Data.Day & " AND month(Datum)=" & Data.Month & " AND Year(Datum)=" & Data.Year & " AND ID_Mena=" & IDCurrency
                        End If

                    ' Static week rate: W is the week number from GetWOY_WeekNumber and R is the
                    ' calendar year of the date.
                    Case Core.Periody.Enums.Perioda.Tyden
                        If dynamicRate = False Then
                            cmd.CommandText = "SELECT" & _
                            "    *  " & _
                            " FROM" & _
                            "         GLOBAL_KurzyMen_Platne" & _
                            " WHERE " & _
                            "      ID_TypObdobi=" & Core.Periody.Enums.Perioda.Tyden & _
                            " AND " & _
                            "                   W=" & GetWOY_WeekNumber(Datum2) & _
                            " AND " & _
                            "                   R=" & Datum2.Year & _
                            " AND " & _
                            "                   ID_Mena=" & IDCurrency
                        Else
                            Select Case dynamicRateType
                                Case ExchangeRatePeriodSelection.FirstDayCurrentPeriod
                                    ' Moves Datum back to the Monday of its week, with Sunday
                                    ' treated as the week's last day, so Sunday goes back 6 days.
                                    Select Case Datum.DayOfWeek
                                        Case DayOfWeek.Monday
                                            Datum = Datum.AddDays(0)

                                        Case DayOfWeek.Tuesday
                                            Datum = Datum.AddDays(-1)
                                        Case DayOfWeek.Wednesday
                                            Datum = Datum.AddDays(-2)
                                        Case DayOfWeek.Thursday
                                            Datum = Datum.AddDays(-3)
                                        Case DayOfWeek.Friday
                                            Datum = Datum.AddDays(-4)
                                        Case DayOfWeek.Saturday
                                            Datum = Datum.AddDays(-5)
                                        Case DayOfWeek.Sunday
                                            Datum = Datum.AddDays(-6)
                                    End Select

                                Case ExchangeRatePeriodSelection.LastDayPreviousPeriod
                                    ' Moves Datum to the Friday of the week before. Monday minus 3
                                    ' and Sunday minus 9 both land on the previous week's Friday.
                                    Select Case Datum.DayOfWeek
                                        Case DayOfWeek.Monday
                                            Datum = Datum.AddDays(-3)
                                        Case DayOfWeek.Tuesday
                                            Datum = Datum.AddDays(-4)
                                        Case DayOfWeek.Wednesday
                                            Datum = Datum.AddDays(-5)
                                        Case DayOfWeek.Thursday
                                            Datum = Datum.AddDays(-6)
                                        Case DayOfWeek.Friday
                                            Datum = Datum.AddDays(-7)
                                        Case DayOfWeek.Saturday
                                            Datum = Datum.AddDays(-8)
                                        Case DayOfWeek.Sunday
                                            Datum = Datum.AddDays(-9)
                                    End Select

                            End Select

                            ' Unlike the other periods, only the single shifted day is queried,
                            ' and with MIN for both selections. If that Monday or Friday has no
                            ' stored rate, the call falls back.
                            cmd.CommandText = "SELECT min(Datum) as Datum  FROM GLOBAL_KurzyMen where Day(Datum)=" & Datum.Day & " AND month(Datum)=" & Datum.Month & " AND Year(Datum)=" & Datum.Year & " AND ID_Mena=" & IDCurrency
                            Data = cmd.ExecuteScalar
                            If IsDBNull(Data) Then
                                Exit Try
                            End If
                            cmd.CommandText = "SELECT Kurz, Kurz_Mnozstvi  FROM GLOBAL_KurzyMen where Day(Datum)=" & Data.Day & " AND month(Datum)=" & Data.Month & " AND Year(Datum)=" & Data.Year & " AND ID_Mena=" & IDCurrency
                        End If

                End Select

                ' Runs whichever SELECT was assigned last: the static row query or the second
                ' dynamic query.
                read = cmd.ExecuteReader
                If read.Read Then
                    ' Both branches compute the same values; they differ only in which query
                    ' produced the row.
                    If dynamicRate = False Then
                        ' kurzOLD
                        Dim VysledekNakupKoeficient As Double = GetKoefNakup(IDCurrency)
                        Dim VysledekProdejKoeficient As Double = GetKoefProdej(IDCurrency)

                        ' Example: Kurz 25, Kurz_Mnozstvi 1, Koef_Prodej 1.02 and Koef_Nakup 0.98
                        ' give KurzProdej 25.5, KurzZaklad 25 and KurzNakup 24.5.
                        GetExchnageRate.KurzProdej = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & "")) * VysledekProdejKoeficient
                        GetExchnageRate.KurzZaklad = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & ""))
                        GetExchnageRate.KurzNakup = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & "")) * VysledekNakupKoeficient
                    Else
                        'kurz
                        Dim VysledekNakupKoeficient As Double = GetKoefNakup(IDCurrency)
                        Dim VysledekProdejKoeficient As Double = GetKoefProdej(IDCurrency)

                        GetExchnageRate.KurzProdej = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & "")) * VysledekProdejKoeficient
                        GetExchnageRate.KurzZaklad = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & ""))
                        GetExchnageRate.KurzNakup = cSysnum(Trim(read("Kurz") & "")) / cSysnum(Trim(read("Kurz_Mnozstvi") & "")) * VysledekNakupKoeficient
                    End If
                    GetExchnageRate.Valid = True
                Else
                    ' prvni prirazeni
                    GetExchnageRate.KurzNakup = 1
                    GetExchnageRate.KurzZaklad = 1
                    GetExchnageRate.KurzProdej = 1
                    ' No row matched the final query, so the fallback is returned without reading
                    ' any coefficients.
                    GetExchnageRate.Valid = False
                End If

            Catch ex As Exception
                ' Events-interface sessions get the error logged as an event instead of a message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    ' The logged text holds the method signature and the full exception text,
                    ' including its stack trace.
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

                ' Any exception from the queries or conversions gives all rates 1 and Valid False.
                ' Exit Function skips the zero checks below, but the Finally block still runs
                ' first.
                GetExchnageRate.KurzNakup = 1
                GetExchnageRate.KurzZaklad = 1
                GetExchnageRate.KurzProdej = 1
                GetExchnageRate.Valid = False

                Exit Function
            Finally
                ' Runs on normal completion, after Exit Try and after the Catch block. read is
                ' still Nothing when no reader was opened.
                Database.Close(read, cmd)
            End Try

            ' druhe prirazeni
            If GetExchnageRate.KurzNakup = 0 Then
                GetExchnageRate.KurzNakup = 1
                GetExchnageRate.Valid = False
            End If
            If GetExchnageRate.KurzZaklad = 0 Then
                GetExchnageRate.KurzZaklad = 1
                GetExchnageRate.Valid = False
            End If
            If GetExchnageRate.KurzProdej = 0 Then
                GetExchnageRate.KurzProdej = 1
                GetExchnageRate.Valid = False
            End If

        End Function

        ''' <summary>
        ''' Weeks are numbered from 1 to 53. Days in early January that fall before the first
        ''' Monday-started week with four days in the new year get 52 or 53 from the previous year's
        ''' numbering.
        ''' </summary>
        Public Shared Function GetWOY_WeekNumber(time As Date) As Integer
            Dim c As New Globalization.GregorianCalendar
            Return c.GetWeekOfYear(time, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        End Function

        ''' <summary>
        ''' Returns the week number of 31 December under the same rule as GetWOY_WeekNumber, which
        ''' counts as the number of weeks in the year.
        ''' </summary>
        Public Shared Function GetWOY_LastWeek(Year As Integer) As Integer
            Dim c As New Globalization.GregorianCalendar
            Dim time As Date = DateSerial(Year, 12, 31)
            Return c.GetWeekOfYear(time, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        End Function
        ''' <summary>
        ''' Scans forward from 1 January and returns the first day whose week number equals Week. 1 to
        ''' 3 January may still lie in the last week (52 or 53) of the year before, so they are not
        ''' taken for those weeks. If nothing matches within the year, it returns 1 January.
        ''' </summary>
        Public Shared Function GetWOY_WeekToDate(Week As Integer, Year As Integer) As Date
            Dim c As New Globalization.GregorianCalendar
            Dim pomDen As Integer = 1
            ' Offsets 0 to 365 cover up to 366 days from 1 January, so a leap year's last day is
            ' included.
            For pomDen = 0 To 365
                ' Example: if 1 January is a Friday, offsets 0–2 fall in the previous year's last
                ' week, and week 1 first matches at offset 3, the Monday.
                If c.GetWeekOfYear(DateSerial(Year, 1, 1).AddDays(pomDen), Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday) = Week And Not (pomDen < 3 And Week >= 52) Then
                    Return DateSerial(Year, 1, 1).AddDays(pomDen)
                End If
            Next
            Return DateSerial(Year, 1, 1)
        End Function
        ''' <summary>
        ''' Reads Koef_Prodej for the currency. A missing row or NULL becomes an empty string before
        ''' cSysnum, and a resulting 0 is replaced by 1 so the multiplier leaves the base rate
        ''' unchanged.
        ''' </summary>
        Private Shared Function GetKoefProdej(IDCurrency As Integer) As Double
            Dim cmdKoef As SqlClient.SqlCommand
            Dim vysledekKoef, vysledekKoef2 As Double
            cmdKoef = New SqlClient.SqlCommand("SELECT Koef_Prodej from GLOBAL_KurzyMen_Koeficienty where ID_Mena=" & IDCurrency, Database.Connection)
            vysledekKoef = cSysnum(cmdKoef.ExecuteScalar & "")
            Database.Close(cmdKoef)
            ' IIf returns an Object, which is converted back to Double on assignment.
            vysledekKoef2 = IIf(vysledekKoef = 0, 1, vysledekKoef)
            Return vysledekKoef2
        End Function
        ''' <summary>
        ''' Same lookup as GetKoefProdej but for Koef_Nakup, with the same replacement of 0 by 1.
        ''' </summary>
        Private Shared Function GetKoefNakup(IDCurrency As Integer) As Double
            Dim cmdKoef As SqlClient.SqlCommand
            Dim vysledekKoef, vysledekKoef2 As Double
            cmdKoef = New SqlClient.SqlCommand("SELECT Koef_Nakup from GLOBAL_KurzyMen_Koeficienty where ID_Mena=" & IDCurrency, Database.Connection)
            vysledekKoef = cSysnum(cmdKoef.ExecuteScalar & "")
            Database.Close(cmdKoef)
            vysledekKoef2 = IIf(vysledekKoef = 0, 1, vysledekKoef)
            Return vysledekKoef2
        End Function


#End Region

    End Class
End Namespace
