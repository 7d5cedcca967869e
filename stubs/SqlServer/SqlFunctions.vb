' Stand-in for Microsoft SQL Server: T-SQL built-in functions, registered on each SQLite connection.
Imports System.Globalization
Imports Microsoft.Data.Sqlite

Public Module SqlFunctions

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private Sub Fn(cn As SqliteConnection, name As String, f As Func(Of Object(), Object))
        cn.CreateFunction(Of Object)(name, f, False)
    End Sub

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse v Is DBNull.Value
    End Function

    Public Function AsDate(v As Object) As DateTime?
        If IsNull(v) Then Return Nothing
        If TypeOf v Is String Then
            Dim d = TSqlRewriter.ParseDateLiteral(CStr(v))
            If d.HasValue Then Return d
            Dim dt As DateTime
            If DateTime.TryParse(CStr(v), Inv, DateTimeStyles.None, dt) Then Return dt
            If DateTime.TryParseExact(CStr(v), "yyyyMMdd", Inv, DateTimeStyles.None, dt) Then Return dt
            Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        If TypeOf v Is Long OrElse TypeOf v Is Double Then
            ' a number is days since 1900-01-01
            Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))
        End If
        Return Nothing
    End Function

    Private Function Num(v As Object) As Double
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is Double Then Return CDbl(v)
        If TypeOf v Is String Then
            Dim d As Double
            If Double.TryParse(CStr(v), NumberStyles.Float, Inv, d) Then Return d
            Throw New SqlError(245, "Conversion failed when converting the varchar value '" & CStr(v) & "' to data type int.")
        End If
        Return 0
    End Function

    Private Function IsNumber(v As Object) As Boolean
        Return TypeOf v Is Long OrElse TypeOf v Is Double
    End Function

    Private Function NumResult(d As Double) As Object
        If d = Math.Floor(d) AndAlso Math.Abs(d) < 9.0E+18 Then Return CLng(d)
        Return d
    End Function

    Public Function AddValues(a As Object, b As Object, minus As Boolean) As Object
        If IsNull(a) OrElse IsNull(b) Then Return DBNull.Value
        If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return If(minus, CLng(a) - CLng(b), CLng(a) + CLng(b))
        If IsNumber(a) AndAlso IsNumber(b) Then Return If(minus, CDbl(a) - CDbl(b), CDbl(a) + CDbl(b))
        If TypeOf a Is String AndAlso TypeOf b Is String Then
            If minus Then
                If TypeMap.IsCanonicalDate(CStr(a)) AndAlso TypeMap.IsCanonicalDate(CStr(b)) Then Return (AsDate(a).Value - AsDate(b).Value).TotalDays
                Return Num(a) - Num(b)
            End If
            Return CStr(a) & CStr(b)
        End If
        If TypeOf a Is Byte() AndAlso TypeOf b Is Byte() AndAlso Not minus Then Return DirectCast(a, Byte()).Concat(DirectCast(b, Byte())).ToArray()
        ' text with a number: a date moves by days, a numeric text is a number, other text concatenates
        Dim s = If(TypeOf a Is String, CStr(a), CStr(b))
        Dim n = If(TypeOf a Is String, b, a)
        If TypeMap.IsCanonicalDate(s) Then
            Dim days = Num(n)
            If minus AndAlso TypeOf a IsNot String Then Return DBNull.Value
            Return TSqlRewriter.FormatDate(AsDate(s).Value.AddDays(If(minus, -days, days)))
        End If
        Dim dd As Double
        If Double.TryParse(s.Trim(), NumberStyles.Float, Inv, dd) Then
            Dim x = If(TypeOf a Is String, dd, Num(a))
            Dim y = If(TypeOf a Is String, Num(b), dd)
            Return NumResult(If(minus, x - y, x + y))
        End If
        If minus Then Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & s & "' to data type int.")
        Return Convert.ToString(a, Inv) & Convert.ToString(b, Inv)
    End Function

    Private Function Part(p As Object) As String
        Dim s = CStr(p).ToLowerInvariant()
        Select Case s
            Case "yy", "yyyy", "year" : Return "year"
            Case "qq", "q", "quarter" : Return "quarter"
            Case "mm", "m", "month" : Return "month"
            Case "dy", "y", "dayofyear" : Return "dayofyear"
            Case "dd", "d", "day" : Return "day"
            Case "wk", "ww", "week" : Return "week"
            Case "dw", "w", "weekday" : Return "weekday"
            Case "hh", "hour" : Return "hour"
            Case "mi", "n", "minute" : Return "minute"
            Case "ss", "s", "second" : Return "second"
            Case "ms", "millisecond" : Return "millisecond"
        End Select
        ' Only the parts listed above are accepted, so microsecond, nanosecond, iso_week and
        ' tzoffset raise error 155 here, although SQL Server accepts them.
        Throw New SqlError(155, "'" & s & "' is not a recognized datepart option.")
    End Function

    Public Function DateAdd(p As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case p
            Case "year" : Return d.AddYears(k)
            Case "quarter" : Return d.AddMonths(3 * k)
            Case "month" : Return d.AddMonths(k)
            Case "day", "dayofyear", "weekday" : Return d.AddDays(k)
            Case "week" : Return d.AddDays(7 * k)
            Case "hour" : Return d.AddHours(k)
            Case "minute" : Return d.AddMinutes(k)
            Case "second" : Return d.AddSeconds(k)
            Case Else : Return d.AddMilliseconds(k)
        End Select
    End Function

    Public Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        Select Case p
            Case "year" : Return b.Year - a.Year
            Case "quarter" : Return (b.Year - a.Year) * 4 + ((b.Month - 1) \ 3 - (a.Month - 1) \ 3)
            Case "month" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "day", "dayofyear", "weekday" : Return CLng((b.Date - a.Date).TotalDays)
            Case "week" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
            Case "hour" : Return CLng(Math.Floor((New DateTime(b.Year, b.Month, b.Day, b.Hour, 0, 0) - New DateTime(a.Year, a.Month, a.Day, a.Hour, 0, 0)).TotalHours))
            Case "minute" : Return CLng(Math.Floor((b.AddSeconds(-b.Second).AddMilliseconds(-b.Millisecond) - a.AddSeconds(-a.Second).AddMilliseconds(-a.Millisecond)).TotalMinutes))
            Case "second" : Return CLng(Math.Floor((b.AddMilliseconds(-b.Millisecond) - a.AddMilliseconds(-a.Millisecond)).TotalSeconds))
            Case Else : Return CLng((b - a).TotalMilliseconds)
        End Select
    End Function

    Public Function DatePart(p As String, d As DateTime) As Long
        Select Case p
            Case "year" : Return d.Year
            Case "quarter" : Return (d.Month - 1) \ 3 + 1
            Case "month" : Return d.Month
            Case "dayofyear" : Return d.DayOfYear
            Case "day" : Return d.Day
            Case "week" : Return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday)
            ' Sunday is always 1 here, whereas SQL Server numbers weekdays from the SET DATEFIRST
            ' setting, which gives Sunday 1 only when DATEFIRST is 7.
            Case "weekday" : Return CInt(d.DayOfWeek) + 1
            Case "hour" : Return d.Hour
            Case "minute" : Return d.Minute
            Case "second" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    ''' <summary>CONVERT(type, value[, style]) and CAST(value AS type).</summary>
    Public Function ConvertTo(typeText As String, v As Object, style As Integer) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim c = Database.ParseType(typeText)
        Select Case c.DataType
            Case "int", "bigint", "smallint", "tinyint"
                ' There is no range check for smallint or tinyint, so converting 300 to tinyint
                ' returns 300, where SQL Server raises an arithmetic overflow error.
                If TypeOf v Is Long Then Return v
                If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim()
                    Dim l As Long
                    If Long.TryParse(s, NumberStyles.Integer, Inv, l) Then Return l
                    Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & s & "' to data type " & c.DataType & ".")
                End If
                Return v
            Case "bit"
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" Then Return 1L
                    If s = "false" Then Return 0L
                End If
                Return If(Num(v) <> 0, 1L, 0L)
            Case "float", "real"
                Return Num(v)
            Case "decimal", "numeric", "money", "smallmoney"
                Return NumResult(Math.Round(Num(v), If(c.Scale > 0, c.Scale, 0), MidpointRounding.AwayFromZero))
            Case "datetime", "smalldatetime", "datetime2", "date"
                Dim d = AsDate(v)
                If Not d.HasValue Then Return DBNull.Value
                If c.DataType = "date" Then Return TSqlRewriter.FormatDate(d.Value.Date)
                ' datetime keeps its exact milliseconds here, whereas SQL Server rounds them to
                ' .000, .003 or .007. smalldatetime drops the seconds here, whereas SQL Server
                ' rounds to the nearest minute, so 10:00:45 gives 10:00 here and 10:01 there.
                If c.DataType = "smalldatetime" Then Return TSqlRewriter.FormatDate(d.Value.AddSeconds(-d.Value.Second).AddMilliseconds(-d.Value.Millisecond))
                Return TSqlRewriter.FormatDate(d.Value)
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext"
                Dim s As String
                If TypeOf v Is String AndAlso TypeMap.IsCanonicalDate(CStr(v)) AndAlso style > 0 Then
                    s = FormatStyle(AsDate(v).Value, style)
                ElseIf TypeOf v Is Double Then
                    ' The full round-trip digits are written, whereas SQL Server's default
                    ' float-to-varchar conversion keeps six significant digits, so 1234567.0
                    ' becomes '1234567' here and '1.23457e+006' there.
                    s = CDbl(v).ToString(Inv)
                ElseIf TypeOf v Is Byte() Then
                    s = Encoding.Unicode.GetString(DirectCast(v, Byte()))
                Else
                    s = Convert.ToString(v, Inv)
                End If
                If c.MaxLen > 0 AndAlso s.Length > c.MaxLen Then s = s.Substring(0, c.MaxLen)
                If (c.DataType = "char" OrElse c.DataType = "nchar") AndAlso c.MaxLen > 0 Then s = s.PadRight(c.MaxLen)
                Return s
            Case "uniqueidentifier"
                Return CStr(v).ToUpperInvariant()
            Case "varbinary", "binary", "image"
                If TypeOf v Is String Then Return Encoding.Unicode.GetBytes(CStr(v))
                Return v
        End Select
        Return v
    End Function

    ''' <summary>A value written into a typed column, converted as SQL Server converts it on INSERT/UPDATE.</summary>
    Public Function StoreAs(typeText As String, v As Object) As Object
        Dim c = Database.ParseType(typeText)
        If TypeOf v Is String AndAlso CStr(v).Trim() = "" AndAlso c.DataType <> "decimal" AndAlso c.DataType <> "numeric" Then
            ' '' is 0 for a number or bit, 1.1.1900 for a date
            If c.DataType.Contains("date") Then Return TSqlRewriter.FormatDate(New DateTime(1900, 1, 1))
            Return 0L
        End If
        ' money takes commas as digit grouping: '1,234.5' is 1234.5
        If TypeOf v Is String AndAlso c.DataType.EndsWith("money") Then v = CStr(v).Replace(",", "")
        Return ConvertTo(typeText, v, 0)
    End Function

    Private Function FormatStyle(d As DateTime, style As Integer) As String
        Select Case style
            Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
            Case 4 : Return d.ToString("dd.MM.yy", Inv)
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
            Case 102 : Return d.ToString("yyyy.MM.dd", Inv)
            Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
            Case 108, 8 : Return d.ToString("HH:mm:ss", Inv)
            Case 112 : Return d.ToString("yyyyMMdd", Inv)
            Case 120, 20 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
            Case 121, 21 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
            Case 126, 127 : Return d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv)
            Case 23 : Return d.ToString("yyyy-MM-dd", Inv)
            ' Any style not listed above falls back to this format without an error, whereas SQL
            ' Server rejects an unknown style. Style 0/100 pads the day and hour to two places
            ' there, so 1 Jan at 1:05 PM is "Jan  1 2024  1:05PM", but it comes out as "Jan 1 2024
            ' 1:05PM" here.
            Case Else : Return d.ToString("MMM d yyyy h:mmtt", Inv)
        End Select
    End Function

    Private ReadOnly LikePatterns As New Concurrent.ConcurrentDictionary(Of String, Text.RegularExpressions.Regex)

    ''' <summary>T-SQL LIKE, case-insensitive: % and _ are wildcards, [abc], [a-z] and [^a] character sets ([%] is a plain %).</summary>
    Private Function TsqlLike(pattern As Object, value As Object) As Object
        If IsNull(pattern) OrElse IsNull(value) Then Return DBNull.Value
        Dim re = LikePatterns.GetOrAdd(Convert.ToString(pattern, Inv),
            Function(p)
                Dim sb As New Text.StringBuilder("^")
                Dim i = 0
                While i < p.Length
                    Dim e = If(p(i) = "["c AndAlso i + 2 < p.Length, p.IndexOf("]"c, i + 2), -1)
                    If p(i) = "%"c Then
                        sb.Append(".*")
                    ElseIf p(i) = "_"c Then
                        sb.Append(".")
                    ElseIf e > 0 Then
                        Dim body = p.Substring(i + 1, e - i - 1)
                        Dim neg = body.StartsWith("^") AndAlso body.Length > 1
                        sb.Append(If(neg, "[^", "[")).Append(If(neg, body.Substring(1), body).Replace("\", "\\").Replace("[", "\[").Replace("^", "\^")).Append("]")
                        i = e
                    Else
                        sb.Append(Text.RegularExpressions.Regex.Escape(p(i)))
                    End If
                    i += 1
                End While
                Return New Text.RegularExpressions.Regex(sb.Append("$").ToString(), Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline Or Text.RegularExpressions.RegexOptions.CultureInvariant)
            End Function)
        Return If(re.IsMatch(Convert.ToString(value, Inv)), 1L, 0L)
    End Function

    Public Sub Register(cn As SqliteConnection, ses As Session)
        ' Matching always ignores case. In SQL Server, LIKE, CHARINDEX and REPLACE follow the
        ' column or database collation, so they are case-sensitive under a CS collation.
        cn.CreateFunction(Of Object, Object, Object)("like", Function(p, v) TsqlLike(p, v), True)
        Fn(cn, "tsql_add", Function(a) AddValues(a(0), a(1), False))
        Fn(cn, "tsql_sub", Function(a) AddValues(a(0), a(1), True))
        Fn(cn, "getdate", Function(a) TSqlRewriter.FormatDate(If(ses.StatementTime, DateTime.Now)))
        Fn(cn, "getutcdate", Function(a) TSqlRewriter.FormatDate(DateTime.UtcNow))
        Fn(cn, "newid", Function(a) Guid.NewGuid().ToString("D").ToUpperInvariant())
        Fn(cn, "year", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), CLng(AsDate(a(0)).Value.Year)))
        Fn(cn, "month", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), CLng(AsDate(a(0)).Value.Month)))
        Fn(cn, "day", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), CLng(AsDate(a(0)).Value.Day)))
        Fn(cn, "dateadd", Function(a) If(IsNull(a(1)) OrElse IsNull(a(2)), CObj(DBNull.Value), TSqlRewriter.FormatDate(DateAdd(Part(a(0)), Num(a(1)), AsDate(a(2)).Value))))
        Fn(cn, "datediff", Function(a) If(IsNull(a(1)) OrElse IsNull(a(2)), CObj(DBNull.Value), DateDiff(Part(a(0)), AsDate(a(1)).Value, AsDate(a(2)).Value)))
        Fn(cn, "datediff_big", Function(a) If(IsNull(a(1)) OrElse IsNull(a(2)), CObj(DBNull.Value), DateDiff(Part(a(0)), AsDate(a(1)).Value, AsDate(a(2)).Value)))
        Fn(cn, "datepart", Function(a) If(IsNull(a(1)), CObj(DBNull.Value), DatePart(Part(a(0)), AsDate(a(1)).Value)))
        Fn(cn, "datename", Function(a)
                               If IsNull(a(1)) Then Return DBNull.Value
                               Dim p = Part(a(0))
                               Dim d = AsDate(a(1)).Value
                               If p = "month" Then Return d.ToString("MMMM", Inv)
                               If p = "weekday" Then Return d.ToString("dddd", Inv)
                               Return DatePart(p, d).ToString(Inv)
                           End Function)
        Fn(cn, "tsql_eomonth", Function(a)
                                   If IsNull(a(0)) Then Return DBNull.Value
                                   Dim d = AsDate(a(0)).Value
                                   If a.Length > 1 AndAlso Not IsNull(a(1)) Then d = d.AddMonths(CInt(Num(a(1))))
                                   Return TSqlRewriter.FormatDate(New DateTime(d.Year, d.Month, DateTime.DaysInMonth(d.Year, d.Month)))
                               End Function)
        Fn(cn, "tsql_convert", Function(a) ConvertTo(CStr(a(0)), a(1), If(a.Length > 2 AndAlso Not IsNull(a(2)), CInt(Num(a(2))), 0)))
        Fn(cn, "tsql_cast", Function(a) ConvertTo(CStr(a(1)), a(0), 0))
        Fn(cn, "tsql_store", Function(a) StoreAs(CStr(a(0)), a(1)))
        Fn(cn, "tsql_len", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), CLng(Convert.ToString(a(0), Inv).TrimEnd(" "c).Length)))
        Fn(cn, "tsql_datalength", Function(a)
                                      If IsNull(a(0)) Then Return DBNull.Value
                                      If TypeOf a(0) Is Byte() Then Return CLng(DirectCast(a(0), Byte()).Length)
                                      If TypeOf a(0) Is String Then Return CLng(CStr(a(0)).Length * 2)
                                      ' Every string counts 2 bytes per character, even varchar,
                                      ' which SQL Server stores at one byte per character. Every
                                      ' other non-binary value counts 8, whereas SQL Server
                                      ' returns 4 for an int.
                                      Return 8L
                                  End Function)
        Fn(cn, "charindex", Function(a)
                                If IsNull(a(0)) OrElse IsNull(a(1)) Then Return DBNull.Value
                                Dim start = If(a.Length > 2 AndAlso Not IsNull(a(2)), Math.Max(1, CInt(Num(a(2)))), 1)
                                Dim hay = Convert.ToString(a(1), Inv)
                                If start > hay.Length Then Return 0L
                                Return CLng(hay.IndexOf(Convert.ToString(a(0), Inv), start - 1, StringComparison.OrdinalIgnoreCase) + 1)
                            End Function)
        Fn(cn, "tsql_patindex", Function(a)
                                    If IsNull(a(0)) OrElse IsNull(a(1)) Then Return DBNull.Value
                                    Dim pat = "^" & Text.RegularExpressions.Regex.Escape(CStr(a(0))).Replace("%", ".*").Replace("_", ".")
                                    pat = pat.Replace("\[", "[")
                                    Dim s = CStr(a(1))
                                    For i = 0 To s.Length - 1
                                        If Text.RegularExpressions.Regex.IsMatch(s.Substring(i), pat, Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                                            If CStr(a(0)).StartsWith("%") AndAlso i > 0 Then Exit For
                                            Return CLng(i + 1)
                                        End If
                                    Next
                                    Return 0L
                                End Function)
        Fn(cn, "tsql_left", Function(a) If(IsNull(a(0)) OrElse IsNull(a(1)), CObj(DBNull.Value), Left(Convert.ToString(a(0), Inv), Math.Max(0, CInt(Num(a(1)))))))
        Fn(cn, "tsql_right", Function(a) If(IsNull(a(0)) OrElse IsNull(a(1)), CObj(DBNull.Value), Right(Convert.ToString(a(0), Inv), Math.Max(0, CInt(Num(a(1)))))))
        Fn(cn, "tsql_replace", Function(a)
                                   If IsNull(a(0)) OrElse IsNull(a(1)) OrElse IsNull(a(2)) Then Return DBNull.Value
                                   Dim f = Convert.ToString(a(1), Inv)
                                   If f.Length = 0 Then Return Convert.ToString(a(0), Inv)
                                   Return Text.RegularExpressions.Regex.Replace(Convert.ToString(a(0), Inv), Text.RegularExpressions.Regex.Escape(f), Convert.ToString(a(2), Inv).Replace("$", "$$"), Text.RegularExpressions.RegexOptions.IgnoreCase)
                               End Function)
        Fn(cn, "tsql_replicate", Function(a) If(IsNull(a(0)) OrElse IsNull(a(1)), CObj(DBNull.Value), String.Concat(Enumerable.Repeat(Convert.ToString(a(0), Inv), Math.Max(0, CInt(Num(a(1))))))))
        Fn(cn, "tsql_space", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), New String(" "c, Math.Max(0, CInt(Num(a(0)))))))
        Fn(cn, "tsql_reverse", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), StrReverse(Convert.ToString(a(0), Inv))))
        Fn(cn, "tsql_stuff", Function(a)
                                 If IsNull(a(0)) Then Return DBNull.Value
                                 Dim s = Convert.ToString(a(0), Inv)
                                 Dim st = CInt(Num(a(1))) - 1
                                 Dim ln = CInt(Num(a(2)))
                                 ' A start of length+1 appends the replacement here, whereas SQL
                                 ' Server's STUFF returns NULL when start is greater than the
                                 ' string length. A negative length is not turned into NULL
                                 ' either.
                                 If st < 0 OrElse st > s.Length Then Return DBNull.Value
                                 Return s.Substring(0, st) & If(IsNull(a(3)), "", Convert.ToString(a(3), Inv)) & s.Substring(Math.Min(s.Length, st + ln))
                             End Function)
        Fn(cn, "tsql_str", Function(a)
                               If IsNull(a(0)) Then Return DBNull.Value
                               Dim ln = If(a.Length > 1, CInt(Num(a(1))), 10)
                               Dim dec = If(a.Length > 2, CInt(Num(a(2))), 0)
                               ' A result wider than the requested length is returned in full,
                               ' whereas SQL Server's STR returns asterisks, so STR(123456, 3)
                               ' gives '***' there.
                               Return Math.Round(Num(a(0)), dec, MidpointRounding.AwayFromZero).ToString("F" & dec, Inv).PadLeft(ln)
                           End Function)
        Fn(cn, "tsql_isnumeric", Function(a)
                                     If IsNull(a(0)) Then Return 0L
                                     If IsNumber(a(0)) Then Return 1L
                                     Dim d As Double
                                     ' Only text that parses as a float counts, so '$' and '1e'
                                     ' give 0 here, but SQL Server's ISNUMERIC returns 1 for
                                     ' currency symbols such as '$'.
                                     Return If(Double.TryParse(Convert.ToString(a(0), Inv), NumberStyles.Float, Inv, d), 1L, 0L)
                                 End Function)
        Fn(cn, "tsql_isdate", Function(a)
                                  Try
                                      Return If(AsDate(a(0)).HasValue, 1L, 0L)
                                  Catch
                                      Return 0L
                                  End Try
                              End Function)
        Fn(cn, "tsql_ceiling", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), NumResult(Math.Ceiling(Num(a(0))))))
        Fn(cn, "tsql_floor", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), NumResult(Math.Floor(Num(a(0))))))
        Fn(cn, "tsql_power", Function(a) If(IsNull(a(0)) OrElse IsNull(a(1)), CObj(DBNull.Value), NumResult(Math.Pow(Num(a(0)), Num(a(1))))))
        Fn(cn, "tsql_square", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), Num(a(0)) * Num(a(0))))
        Fn(cn, "tsql_sqrt", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), Math.Sqrt(Num(a(0)))))
        Fn(cn, "tsql_log", Function(a) If(IsNull(a(0)), CObj(DBNull.Value), Math.Log(Num(a(0)))))
        Fn(cn, "tsql_round", Function(a)
                                 If IsNull(a(0)) Then Return DBNull.Value
                                 Dim digits = If(a.Length > 1, CInt(Num(a(1))), 0)
                                 Dim truncate = a.Length > 2 AndAlso Not IsNull(a(2)) AndAlso Num(a(2)) <> 0
                                 Dim f = Math.Pow(10, digits)
                                 Dim x = Num(a(0))
                                 Dim r = If(truncate, Math.Truncate(x * f) / f, Math.Round(x * f, MidpointRounding.AwayFromZero) / f)
                                 If TypeOf a(0) Is Long Then Return CLng(r)
                                 Return r
                             End Function)
        Fn(cn, "tsql_format", Function(a)
                                  If IsNull(a(0)) Then Return DBNull.Value
                                  Dim fmt = Convert.ToString(a(1), Inv)
                                  If TypeOf a(0) Is String AndAlso TypeMap.IsCanonicalDate(CStr(a(0))) Then Return AsDate(a(0)).Value.ToString(fmt, Inv)
                                  If IsNumber(a(0)) Then Return Num(a(0)).ToString(fmt, Inv)
                                  Return Convert.ToString(a(0), Inv)
                              End Function)
        Fn(cn, "tsql_rowcount", Function(a) ses.LastRowCount)
        Fn(cn, "tsql_trancount", Function(a) CLng(ses.TranCount))
        Fn(cn, "tsql_spid", Function(a) CLng(ses.Spid))
        Fn(cn, "tsql_db_name", Function(a) ses.Db.Name)
        Fn(cn, "tsql_user_name", Function(a) ses.UserName)
        ' The name is fixed, whereas HOST_NAME() in SQL Server returns the workstation name the
        ' client sent when it connected.
        Fn(cn, "tsql_host_name", Function(a) "localhost")
        Fn(cn, "object_id", Function(a)
                                If IsNull(a(0)) Then Return DBNull.Value
                                Dim n = CStr(a(0))
                                n = n.Replace("[", "").Replace("]", "")
                                If n.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(4)
                                Dim tc = ses.Db.FindTable(n)
                                If tc Is Nothing Then Return DBNull.Value
                                Return CLng(tc.ObjectId)
                            End Function)
        Fn(cn, "columnproperty", Function(a)
                                     If IsNull(a(0)) OrElse IsNull(a(1)) Then Return DBNull.Value
                                     Dim tc = ses.Db.FindTableById(CLng(Num(a(0))))
                                     If tc Is Nothing Then Return DBNull.Value
                                     Dim col = tc.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(a(1)), StringComparison.OrdinalIgnoreCase))
                                     If col Is Nothing Then Return DBNull.Value
                                     ' Only these four properties are answered and every other
                                     ' property returns NULL, whereas SQL Server's COLUMNPROPERTY
                                     ' supports many more.
                                     Select Case CStr(a(2)).ToLowerInvariant()
                                         Case "isidentity" : Return If(col.Identity, 1L, 0L)
                                         Case "allowsnull" : Return If(col.Nullable, 1L, 0L)
                                         Case "precision" : Return CLng(If(col.MaxLen <> 0, col.MaxLen, col.Prec))
                                         Case "scale" : Return CLng(col.Scale)
                                     End Select
                                     Return DBNull.Value
                                 End Function)
        Fn(cn, "tsql_ident_current", Function(a)
                                         Using cm = New SqliteCommand("SELECT seq FROM sqlite_sequence WHERE name = $n", cn)
                                             cm.Parameters.AddWithValue("$n", CStr(a(0)))
                                             Dim v = cm.ExecuteScalar()
                                             Return If(v, CObj(DBNull.Value))
                                         End Using
                                     End Function)
    End Sub
End Module
