' Stand-in for the ČNB daily exchange-rate service (https://www.cnb.cz/.../denni_kurz.txt?date=dd.MM.yyyy).
' Listens on 127.0.0.1 only. For a weekday it answers the rate list in ČNB's text format:
'   dd.MM.yyyy #n
'   země|měna|množství|kód|kurz
'   EMU|euro|1|EUR|24,335
' built from a rates file (--rates, lines "země|měna|množství|kód|kurz"), each rate moved by a small amount per day
' so different days give different rates. Weekends and dates before --from (default 01.01.2000) get an empty
' answer, as ČNB publishes no list for them, so the caller's "no rates for this date" path runs.
Imports System.Globalization
Imports System.Net
Imports System.Text

Namespace CnbRates
    Module Program

        Private Rows As New List(Of String())
        Private FirstDate As Date = New Date(2000, 1, 1)

        Function Main(ByVal args As String()) As Integer
            Dim Port As Integer = 14480
            Dim RatesFile As String = ""
            For i As Integer = 0 To args.Length - 2
                Select Case args(i)
                    Case "--port" : Port = Integer.Parse(args(i + 1))
                    Case "--rates" : RatesFile = args(i + 1)
                    Case "--from" : FirstDate = Date.ParseExact(args(i + 1), "dd.MM.yyyy", CultureInfo.InvariantCulture)
                End Select
            Next
            Dim Lines As IEnumerable(Of String) = If(RatesFile <> "" AndAlso File.Exists(RatesFile), File.ReadAllLines(RatesFile, Encoding.UTF8), DefaultRates())
            For Each Line In Lines
                Dim p = Line.Split("|"c)
                If p.Length = 5 AndAlso Not Line.StartsWith("#") Then Rows.Add(p)
            Next

            Dim Listener As New HttpListener
            Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
            Listener.Start()
            Console.WriteLine("CnbRates ready on 127.0.0.1:" & Port & " (" & Rows.Count & " currencies)")
            Do
                Dim Ctx = Listener.GetContext()
                Try
                    Answer(Ctx)
                Catch ex As Exception
                    Console.Error.WriteLine(ex.Message)
                    Try : Ctx.Response.Abort() : Catch : End Try
                End Try
            Loop
        End Function

        Private Sub Answer(ByVal Ctx As HttpListenerContext)
            Dim Text As String = ""
            Dim Status As Integer = 200
            Dim DateText As String = Ctx.Request.QueryString("date")
            Dim Day As Date
            If DateText Is Nothing OrElse Not Date.TryParseExact(DateText, "dd.MM.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, Day) Then
                Status = 400
                Text = "Chybné datum"
            ElseIf Day >= FirstDate AndAlso Day.DayOfWeek <> DayOfWeek.Saturday AndAlso Day.DayOfWeek <> DayOfWeek.Sunday Then
                Text = RateList(Day)
            End If
            Console.WriteLine(Ctx.Request.HttpMethod & " " & Ctx.Request.Url.PathAndQuery & " -> " & Status & " " & Text.Length & " chars")
            Dim Bytes = Encoding.UTF8.GetBytes(Text)
            Ctx.Response.StatusCode = Status
            Ctx.Response.ContentType = "text/plain; charset=UTF-8"
            Ctx.Response.ContentLength64 = Bytes.Length
            Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
            Ctx.Response.Close()
        End Sub

        ''' <summary>
        ''' The list for one day: the header, the column line and one line per currency; the rate moves by up to
        ''' ±0.5 % with the day number, with three decimals and a decimal comma as ČNB writes it.
        ''' </summary>
        Friend Function RateList(ByVal Day As Date) As String
            Dim Cz As CultureInfo = CultureInfo.GetCultureInfo("cs-CZ")
            Dim Sb As New StringBuilder
            Sb.Append(Day.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & " #" & Day.DayOfYear & vbLf)
            Sb.Append("země|měna|množství|kód|kurz" & vbLf)
            Dim Shift As Double = ((Day.DayOfYear Mod 11) - 5) / 1000.0
            For Each r In Rows
                Dim Rate As Double = Double.Parse(r(4).Replace(",", "."), CultureInfo.InvariantCulture) * (1 + Shift)
                Sb.Append(r(0) & "|" & r(1) & "|" & r(2) & "|" & r(3) & "|" & Rate.ToString("0.000", Cz) & vbLf)
            Next
            Return Sb.ToString()
        End Function

        Private Function DefaultRates() As String()
            Return New String() {"Austrálie|dolar|1|AUD|15,120", "EMU|euro|1|EUR|24,335", "Japonsko|jen|100|JPY|15,912",
                                 "Polsko|zlotý|1|PLN|5,702", "Švýcarsko|frank|1|CHF|25,870", "USA|dolar|1|USD|22,810",
                                 "Velká Británie|libra|1|GBP|29,310"}
        End Function

    End Module
End Namespace
