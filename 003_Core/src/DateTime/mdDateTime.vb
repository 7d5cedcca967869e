' Converts, tests and formats dates, measures spans in approximate months and years, and answers
' holiday questions from the PERIODY_CIS_Svatky table plus a computed Easter Monday. It also
' rounds attendance times to an interval or a shift boundary, and counts working days. Holiday
' rows carry only a day and month, so each row applies to every year. Velikonoce supplies the one
' movable date, which JeSvatek, GetSvatek, GetPocetSvatkuMesice and WorkCallendar check beside the
' table. Module functions use the shared connections in CurrentConnection.mdCurrent and
' NETCore.Database, while ServerDateTime and WorkCallendar use the ADO connection given at
' construction. The two rounding functions share one algorithm and differ only in where the
' interval and rounding type come from.
Imports System.Data.SqlClient

Namespace DateTime
    Public Module mdDateTime
        ''' <summary>
        ''' Quotes are stripped and the text is parsed with CDate under the current culture. When
        ''' that throws and the text contains a slash, it is read as day/month/year, so "31/12/2023"
        ''' becomes DateSerial(2023, 12, 31). Text without a slash, or a fallback that also throws,
        ''' yields Nothing, the Date default, rather than an exception.
        ''' </summary>
        Function DateTimeFromString(ByVal dt As String) As Date
            Try
                dt = Replace(dt, """", "")
                DateTimeFromString = CDate(dt)
            Catch
                Try
                    If InStr(dt, "/") <> 0 Then
                        Dim ArDt As Array
                        ArDt = Split(dt, "/")
                        ' Parts are taken in reverse order: index 2 is the year, 1 the month and 0
                        ' the day. Fewer than three parts throw, and the inner Catch handles that.
                        DateTimeFromString = DateSerial(ArDt(2), ArDt(1), ArDt(0))
                    Else
                        DateTimeFromString = Nothing
                    End If
                Catch
                    DateTimeFromString = Nothing
                End Try
            End Try
        End Function
        ''' <summary>
        ''' Produces day.month.year with a 24-hour time, for example 05.03.2024 14:07:09.
        ''' </summary>
        Function DateTimeToString(ByVal dm As Date) As String
            DateTimeToString = Format(dm, "dd.MM.yyyy HH:mm:ss")
        End Function
        ''' <summary>
        ''' Concatenating with "" turns Nothing into an empty string, so null, blank and
        ''' whitespace-only values are rejected before parsing. Anything else counts as a date
        ''' exactly when CDate accepts it; unlike DateTimeFromString, no day/month/year fallback is
        ''' tried.
        ''' </summary>
        Function IsDateTime(ByVal Datum As Object) As Boolean
            If Trim(Datum & "") = "" Then
                IsDateTime = False
            Else
                Try
                    Dim dt As Date
                    dt = CDate(Datum)
                    IsDateTime = True
                Catch
                    IsDateTime = False
                End Try
            End If
        End Function
        ''' <summary>
        ''' Holds one span in three forms: Finished values keep the integer part, Aprox values are
        ''' rounded to the nearest whole number, and Exact values keep the fraction. Months count as
        ''' 30.41 days and years as 365 days, so real month lengths and leap days do not enter.
        ''' </summary>
        Structure TimeSpanBetweenDate
            Dim FinishedDays As Integer
            Dim FinishedMonths As Integer
            Dim FinishedYears As Integer
            Dim AproxDays As Integer
            Dim AproxMonths As Integer
            Dim AproxYears As Integer
            Dim ExactDays As Double
            Dim ExactMonths As Double
            Dim ExactYears As Double
        End Structure
        ''' <summary>
        ''' Only the whole days of D2 minus D1 count, so hours are dropped and the span is negative
        ''' when D2 is earlier. For 50 days, ExactMonths = 50 / 30.41 ≈ 1.644, AproxMonths rounds to
        ''' 2 and FinishedMonths keeps 1; the year fields give about 0.137, 0 and 0.
        ''' </summary>
        Function DaysBetweenDate(ByVal D1 As Date, ByVal D2 As Date) As TimeSpanBetweenDate
            Dim TS As TimeSpan = D2.Subtract(D1)
            DaysBetweenDate.AproxDays = TS.Days
            DaysBetweenDate.ExactDays = TS.Days
            DaysBetweenDate.FinishedDays = TS.Days
            DaysBetweenDate.AproxMonths = Val(TS.Days / 30.41)
            DaysBetweenDate.ExactMonths = TS.Days / 30.41
            ' The quotient is turned into text, any dot is made a comma, and the text is cut at
            ' the first comma. Either decimal separator therefore leaves just the integer part, so
            ' 3.288 gives 3.
            DaysBetweenDate.FinishedMonths = Val(Split(Replace((TS.Days / 30.41), ".", ","), ",")(0))
            DaysBetweenDate.AproxYears = Val(TS.Days / 365)
            DaysBetweenDate.ExactYears = TS.Days / 365
            DaysBetweenDate.FinishedYears = Val(Split(Replace((TS.Days / 365), ".", ","), ",")(0))
        End Function
        ''' <summary>
        ''' Uses the same 30.41-day month as DaysBetweenDate and rounds to an Integer: 3 months give
        ''' 91.23, stored as 91.
        ''' </summary>
        Function MonthsToDays(ByVal Months As Integer) As Integer
            MonthsToDays = Val(Months * 30.41)
        End Function
        ''' <summary>
        ''' Years are always 365 days here, matching ExactYears; 2 years give 730.
        ''' </summary>
        Function YearsToDays(ByVal years As Integer) As Integer
            YearsToDays = Val(years * 365)
        End Function

        'Je svatek
        Function JeSvatek(ByVal Datum As Date) As Boolean
            ' A date is a holiday when a table row matches its day and month, whatever the year,
            ' or when it equals the computed Easter Monday. The Velikonoce check runs only when
            ' the table finds nothing.
            Dim Cmd As New SqlCommand
            Try
                Cmd.CommandText = "SELECT count(*) FROM PERIODY_CIS_Svatky WHERE Den=" & Datum.Day & " AND Mesic=" & Datum.Month
                Cmd.Connection = NETCore.Database.Connection
                ' Appending "" lets a null scalar read as 0 through Val.
                If Val(Cmd.ExecuteScalar() & "") > 0 Then
                    JeSvatek = True
                Else
                    JeSvatek = False
                End If
                If Not JeSvatek Then
                    If Velikonoce(Datum.Year).Year = Datum.Year And Velikonoce(Datum.Year).Month = Datum.Month And Velikonoce(Datum.Year).Day = Datum.Day Then JeSvatek = True
                End If
            Catch ex As Exception
                ' Any failure is reported to the terminal event list or in a message box,
                ' depending on the user's interface type. The function then returns whatever it
                ' held before the error, which is False if the query itself failed.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Terminal Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' Hands the command to NETCore.Database.Close on every path, success or error.
                NETCore.Database.Close(Nothing, Cmd)
            End Try
        End Function
        ''' <summary>
        ''' Easter Monday is checked first and answers with a fixed token without querying. Other
        ''' dates return the trimmed Nazev of the first row with the same day and month, or an empty
        ''' string. Errors from the query propagate to the caller.
        ''' </summary>
        Function GetSvatek(ByVal Datum As Date) As String
            Dim RS As New ADODB.Recordset
            If Velikonoce(Datum.Year).Year = Datum.Year And Velikonoce(Datum.Year).Month = Datum.Month And Velikonoce(Datum.Year).Day = Datum.Day Then
                GetSvatek = "<LS:943#>"
                Exit Function
            End If
            GetSvatek = ""
            RS.Open("SELECT * FROM PERIODY_CIS_Svatky WHERE Den=" & Datum.Day & " AND Mesic=" & Datum.Month, CurrentConnection.mdCurrent.ADO, 1, 1)
            If Not RS.EOF Then
                GetSvatek = (Trim(RS.Fields("Nazev").Value & ""))
            Else
                GetSvatek = ""
            End If
            RS.Close()
            RS = Nothing
        End Function
        ''' <summary>
        ''' Counts every table row, since rows carry no year, and adds one. That matches the extra
        ''' date GetPocetSvatkuMesice adds for the month holding Easter Monday. An empty result set
        ''' gives 0.
        ''' </summary>
        Function GetPocetSvatkuRoku(ByVal Rok As Integer) As Integer
            Dim RS As New ADODB.Recordset
            Dim Ascen As String
            Ascen = ""
            RS.Open("SELECT Count(ID) as cid FROM PERIODY_CIS_Svatky ", CurrentConnection.mdCurrent.ADO, 1, 1)
            If Not RS.EOF Then
                GetPocetSvatkuRoku = (Val(RS.Fields("cid").Value & "")) + 1
            Else
                GetPocetSvatkuRoku = 0
            End If
            RS.Close()
            RS = Nothing
        End Function
        Function GetPocetSvatkuMesice(ByVal Rok As Integer, ByVal Mesic As Integer) As Integer
            Dim RS As New ADODB.Recordset
            Dim Ascen As String
            Ascen = ""
            ' The count starts at 1 when the year's Easter Monday falls in Mesic, then adds the
            ' rows for that month. In 2024 Easter Monday is 1 April, so April counts 1 plus its
            ' rows.
            If Velikonoce(Rok).Month = Mesic Then
                GetPocetSvatkuMesice = 1
            Else
                GetPocetSvatkuMesice = 0
            End If
            RS.Open("SELECT Count(ID) as cid FROM PERIODY_CIS_Svatky WHERE Mesic=" & Mesic, CurrentConnection.mdCurrent.ADO, 1, 1)
            If Not RS.EOF Then
                GetPocetSvatkuMesice = (GetPocetSvatkuMesice + Val(RS.Fields("cid").Value & ""))
            End If
            RS.Close()
            RS = Nothing
        End Function
        ''' <summary>
        ''' Builds Easter Sunday from Rok with whole-number arithmetic on Rok Mod 19 and the
        ''' century, then adds one day. Tracing 2024: x = 20, y = 10, VelikonocniCislice = 214 Mod
        ''' 30 = 4, Cislice = 4, y2 = 2521 Mod 7 = 1 and d = 3. That gives m = 3 and d2 = 31, so 31
        ''' March becomes 1 April.
        ''' </summary>
        Function Velikonoce(ByVal Rok As Integer) As Date
            'vypocet velikonocniho pondeli
            Dim Cislice, VelikonocniCislice As Integer
            Dim y, x, y2, m, d, d2 As Integer
            If Rok < 800 Then
                Velikonoce = Nothing
                Exit Function
            End If
            x = Math.Floor(Rok / 100)
            y = Rok Mod 19
            VelikonocniCislice = (Math.Floor(x - Math.Floor(x / 4) - Math.Floor((8 * x + 13) / 25) + 19 * y + 15) Mod 30)
            Cislice = VelikonocniCislice - Math.Floor(VelikonocniCislice / 28) * (1 - Math.Floor(VelikonocniCislice / 28) * Math.Floor(29 / (VelikonocniCislice + 1)) * Math.Floor((21 - y) / 11))

            y2 = (Rok + Math.Floor(Rok / 4) + Cislice + 2 - Math.Floor(Rok / 100) + Math.Floor(Math.Floor(Rok / 100) / 4)) Mod 7
            d = Cislice - y2
            ' m stays 3 while d + 40 is below 44, that is d < 4, and becomes 4 from d = 4 on. d2
            ' then subtracts 31 for April, so d = 3 gives 31 March and d = 4 gives 1 April.
            m = 3 + Math.Floor((d + 40) / 44)
            ' returns day of month

            d2 = d + 28 - 31 * Math.Floor(m / 4)
            Velikonoce = CDate(Rok & "-" & m & "-" & d2)
            Velikonoce = Velikonoce.AddDays(1)
        End Function

        ''' <summary>
        ''' Rounding settings come from the attendance action IDAkce, and shift times come from
        ''' IDSmena; seconds are dropped first. A zero interval, or a minute equal to a multiple of
        ''' the interval up to 60, returns the time unchanged, and this early exit also bypasses the
        ''' shift cases. Minute 0 is not in the loop, but it passes unchanged through the up and
        ''' down branches, whose If needs a nonzero minute.
        ''' </summary>
        Function GetZaokrouhleniCasByAkceDochazka(cas As Date, IDAkce As Integer, IDSmena As Integer) As Date
            cas = cas.AddSeconds(-cas.Second)
            Dim ts = Core.Dochazka.Dochazka.DefaultInstance.GetTerminalAkceSettings(IDAkce)
            If ts.ZaokrouhleniInterval = 0 Then
                Return cas
            End If

            For interval = ts.ZaokrouhleniInterval To 60 Step ts.ZaokrouhleniInterval
                If interval = cas.Minute Then
                    Return cas
                End If
            Next

            'ted porovnejme s pripustnymi hodnotami
            Select Case ts.TypZaokrouhleni
                Case Core.Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Nezaokrouhlovat
                    Return cas
                Case Core.Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.VzdyNahoru
                    ' tmp starts at the top of the hour and climbs by the interval until it passes
                    ' cas, and the gap is then added. With 15 minutes, 8:07 becomes 8:15. An
                    ' interval that does not divide 60 can carry into the next hour: 7 minutes at
                    ' 8:59 gives 9:03.
                    Dim tmp = cas
                    tmp = tmp.AddMinutes(-cas.Minute)
                    If tmp.Minute < cas.Minute Then
                        While tmp <= cas
                            tmp = tmp.AddMinutes(ts.ZaokrouhleniInterval)
                        End While
                        Dim dif = tmp - cas
                        tmp = Nothing
                        cas = cas.AddMinutes(dif.Minutes)
                    End If
                    Return cas
                Case Core.Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.Vzdydolu
                    ' Climbs as in rounding up, then steps back once to the last boundary not
                    ' after cas, and subtracts the difference. With 15 minutes, 8:20 climbs to
                    ' 8:30, steps back to 8:15 and returns 8:15.
                    Dim tmp = cas
                    tmp = tmp.AddMinutes(-cas.Minute)
                    If tmp.Minute < cas.Minute Then
                        While tmp <= cas
                            tmp = tmp.AddMinutes(ts.ZaokrouhleniInterval)
                        End While
                        tmp = tmp.AddMinutes(ts.ZaokrouhleniInterval * -1)
                        Dim dif = cas - tmp
                        tmp = Nothing
                        cas = cas.AddMinutes(dif.Minutes * -1)
                    End If
                    Return cas
                Case Core.Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaZacatekSmeny
                    ' Keeps the date but replaces hour and minute with the shift start
                    ' PocatekH:PocatekM; seconds are already zero.
                    Dim smena = Core.Dochazka.Dochazka.DefaultInstance.GetSmenaSettings(IDSmena)
                    Dim hod = cas.Hour
                    Dim min = cas.Minute
                    cas = cas.AddHours(-hod)
                    cas = cas.AddMinutes(-min)
                    cas = cas.AddHours(smena.PocatekH)
                    cas = cas.AddMinutes(smena.PocatekM)
                    Return cas

                Case Core.Dochazka.Enums.DochazkaZaokrouhleniByPracovniSmena.ZaokrouhlitNaKonecSmeny
                    ' Works like the start case, using the shift end KonecH:KonecM.
                    Dim smena = Core.Dochazka.Dochazka.DefaultInstance.GetSmenaSettings(IDSmena)
                    Dim hod = cas.Hour
                    Dim min = cas.Minute
                    cas = cas.AddHours(-hod)
                    cas = cas.AddMinutes(-min)
                    cas = cas.AddHours(smena.KonecH)
                    cas = cas.AddMinutes(smena.KonecM)
                    Return cas
            End Select
        End Function

        ''' <summary>
        ''' Runs the same algorithm as GetZaokrouhleniCasByAkceDochazka, but takes the interval and
        ''' rounding type as arguments instead of reading action settings. IDSmena still fetches
        ''' shift times for the two shift cases.
        ''' </summary>
        Function ZaokrouhleniCas(ByVal cas As Date, ByVal interval As Integer, ByVal IDSmena As Integer, ByVal TypZaokrouhleni As Enums.CasZaokrouhleni) As Date
            cas = cas.AddSeconds(-cas.Second)
            If interval = 0 Then Return cas
            For i = interval To 60 Step interval
                If i = cas.Minute Then
                    Return cas
                End If
            Next i

            'ted porovnejme s pripustnymi hodnotami
            Select Case TypZaokrouhleni
                Case Enums.CasZaokrouhleni.Nezaokrouhlovat
                    Return cas
                Case Enums.CasZaokrouhleni.VzdyNahoru
                    ' With a 10-minute interval, 14:23 rounds up to 14:30 here and down to 14:20
                    ' in the next case.
                    Dim tmp = cas
                    tmp = tmp.AddMinutes(-cas.Minute)
                    If tmp.Minute < cas.Minute Then
                        While tmp <= cas
                            tmp = tmp.AddMinutes(interval)
                        End While
                        Dim dif = tmp - cas
                        tmp = Nothing
                        cas = cas.AddMinutes(dif.Minutes)
                    End If
                    Return cas
                Case Enums.CasZaokrouhleni.Vzdydolu
                    Dim tmp = cas
                    tmp = tmp.AddMinutes(-cas.Minute)
                    If tmp.Minute < cas.Minute Then
                        While tmp <= cas
                            tmp = tmp.AddMinutes(interval)
                        End While
                        tmp = tmp.AddMinutes(interval * -1)
                        Dim dif = cas - tmp
                        tmp = Nothing
                        cas = cas.AddMinutes(dif.Minutes * -1)
                    End If
                    Return cas
                Case Enums.CasZaokrouhleni.ZaokrouhlitNaZacatekSmeny
                    Dim smena = Core.Dochazka.Dochazka.DefaultInstance.GetSmenaSettings(IDSmena)
                    Dim hod = cas.Hour
                    Dim min = cas.Minute
                    cas = cas.AddHours(-hod)
                    cas = cas.AddMinutes(-min)
                    cas = cas.AddHours(smena.PocatekH)
                    cas = cas.AddMinutes(smena.PocatekM)
                    Return cas

                Case Enums.CasZaokrouhleni.ZaokrouhlitNaKonecSmeny
                    Dim smena = Core.Dochazka.Dochazka.DefaultInstance.GetSmenaSettings(IDSmena)
                    Dim hod = cas.Hour
                    Dim min = cas.Minute
                    cas = cas.AddHours(-hod)
                    cas = cas.AddMinutes(-min)
                    cas = cas.AddHours(smena.KonecH)
                    cas = cas.AddMinutes(smena.KonecM)
                    Return cas
            End Select



        End Function

        ''' <summary>
        ''' Reads the clock of the database server behind an ADO connection. DefaultInstance builds
        ''' a fresh object over the session's current connection on each access, while
        ''' CustomInstance wraps any given connection.
        ''' </summary>
        Class ServerDateTime
            Shared ReadOnly Property DefaultInstance() As ServerDateTime
                Get
                    Return New ServerDateTime(CurrentConnection.mdCurrent.ADO)
                End Get
            End Property

            Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As ServerDateTime
                Get
                    Return New ServerDateTime(AdoCn)
                End Get
            End Property
            Private ADO As ADODB.Connection = Nothing
            Sub New(ByVal AdoCn As ADODB.Connection)
                ADO = AdoCn
            End Sub
            ''' <summary>
            ''' The server evaluates GetDate(), and its value passes through text into
            ''' DateTimeFromString. Any error falls back to the local clock via Now, while an empty
            ''' result leaves Nothing.
            ''' </summary>
            Function GetServerDateTime() As Date
                Try
                    Dim RS As New ADODB.Recordset
                    RS.Open("SELECT GetDate() as DT", ADO, 2, 1)
                    If Not RS.EOF Then
                        GetServerDateTime = DateTimeFromString(RS.Fields("DT").Value & "")
                    End If
                    RS.Close()

                Catch
                    GetServerDateTime = Now()
                End Try
            End Function
        End Class

        ''' <summary>
        ''' Counts working days in a year or month against one ADO connection, created through the
        ''' same two instance properties as ServerDateTime.
        ''' </summary>
        Class WorkCallendar
            Shared ReadOnly Property DefaultInstance() As WorkCallendar
                Get
                    Return New WorkCallendar(CurrentConnection.mdCurrent.ADO)
                End Get
            End Property

            Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As WorkCallendar
                Get
                    Return New WorkCallendar(AdoCn)
                End Get
            End Property
            Private ADO As ADODB.Connection = Nothing
            Sub New(ByVal AdoCn As ADODB.Connection)
                ADO = AdoCn
            End Sub
            ''' <summary>
            ''' Reads all holiday rows once per call as day.month keys and computes Easter Monday
            ''' for Od's year. It then walks Dni days from Od, skipping excluded weekend days,
            ''' Easter Monday and listed holidays. Both callers keep the range inside one year, so
            ''' one Easter Monday suffices.
            ''' </summary>
            Private Function CountWorkDays(ByVal Od As Date, ByVal Dni As Integer, ByVal WithSaturday As Boolean, ByVal WithSunday As Boolean) As Integer
                Dim RS As New ADODB.Recordset
                Dim Svatky As New List(Of String)
                RS.Open("SELECT Den, Mesic FROM PERIODY_CIS_Svatky", ADO, 1, 1)
                While Not RS.EOF
                    ' Val strips the field to a plain number, so keys such as "1.5" match the
                    ' Den.Day & "." & Den.Month text built below.
                    Svatky.Add(Val(RS.Fields("Den").Value & "") & "." & Val(RS.Fields("Mesic").Value & ""))
                    RS.MoveNext()
                End While
                RS.Close()
                RS = Nothing
                Dim Pondeli As Date = Velikonoce(Od.Year)
                CountWorkDays = 0
                For i As Integer = 0 To Dni - 1
                    Dim Den As Date = Od.AddDays(i)
                    If Den.DayOfWeek = System.DayOfWeek.Saturday And Not WithSaturday Then Continue For
                    If Den.DayOfWeek = System.DayOfWeek.Sunday And Not WithSunday Then Continue For
                    ' Easter Monday is compared as a whole Date. Od comes from DateSerial at
                    ' midnight, and Velikonoce also returns midnight, so the match holds on that
                    ' day.
                    If Den = Pondeli Or Svatky.Contains(Den.Day & "." & Den.Month) Then Continue For
                    CountWorkDays += 1
                Next
            End Function
            ''' <summary>
            ''' As the default property, it lets an instance be indexed directly, as in
            ''' calendar(2024, False, False). The DayOfYear of 31 December gives 365 or 366 days to
            ''' count.
            ''' </summary>
            Default ReadOnly Property WorkDaysInYear(ByVal Year As Integer, ByVal WithSaturday As Boolean, ByVal WithSunday As Boolean) As Integer
                Get
                    ' The year's days, less excluded weekend days and holidays.
                    Return CountWorkDays(DateSerial(Year, 1, 1), DateSerial(Year, 12, 31).DayOfYear, WithSaturday, WithSunday)
                End Get
            End Property

            ''' <summary>
            ''' Date.DaysInMonth supplies the month length, so February follows leap years.
            ''' </summary>
            ReadOnly Property WorkDaysInMonth(ByVal Year As Integer, ByVal Month As Integer, ByVal WithSaturday As Boolean, ByVal WithSunday As Boolean) As Integer
                Get
                    ' With both flags set, an April holding Easter Monday and no table rows gives
                    ' 30 - 1 = 29.
                    Return CountWorkDays(DateSerial(Year, Month, 1), Date.DaysInMonth(Year, Month), WithSaturday, WithSunday)
                End Get
            End Property

        End Class
    End Module

End Namespace
