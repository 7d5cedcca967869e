' Shared helpers that turn a weekday into a localized name looked up by key in the translator, and
' format a time span as a zero-padded hours:minutes:seconds string whose hours run past 24.
Namespace NETCore.Dochazka
    Public Class Tools
        Public Shared Function TranslateDaysOfWeek(ByVal den As DayOfWeek) As String

            Select Case den
                Case DayOfWeek.Monday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2442#>")
                Case DayOfWeek.Tuesday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2443#>")
                Case DayOfWeek.Wednesday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2444#>")
                Case DayOfWeek.Thursday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2445#>")
                Case DayOfWeek.Friday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2446#>")
                Case DayOfWeek.Saturday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2447#>")
                Case DayOfWeek.Sunday
                    Return Global.Core.Translator.LocalizedStringByKey("<LS:2448#>")

                ' Reached only for an integer cast to DayOfWeek outside the seven named values,
                ' which gives an empty string rather than an error.
                Case Else
                    Return ""
            End Select
        End Function

        Public Shared Function GetTimeIntervalToString(ByVal cas As TimeSpan) As String
            ' Whole days are folded into the hour count, so 1 day 2 h 5 min 3 s becomes 26 hours;
            ' milliseconds are dropped.
            Dim hod As Integer = cas.Days * 24 + cas.Hours
            Dim min As Integer = cas.Minutes
            Dim sek As Integer = cas.Seconds
            ' PadLeft only sets a minimum width, so 100 hours shows as "100:00:00" and 7 minutes
            ' as "07".
            Return CType(hod, String).PadLeft(2, "0"c) & ":" & CType(min, String).PadLeft(2, "0"c) & ":" & CType(sek, String).PadLeft(2, "0"c)
        End Function
    End Class
End Namespace
