' Fills one row of PERSONALISTIKA_VykazPrace_Detaily_Print with a user's times for a single day.
' It takes a row ID from Database.NewID and reads the shift, work times and lunch times through
' Uzivatel.GetUzivatelCasy. It then computes the lunch length and the net working time and writes
' everything in one UPDATE tagged with the caller's Guid. A time of 1 January 1900 midnight means
' the time is missing, and it is stored as NULL.
Imports System.Data.SqlClient

Namespace NETCore.Dochazka
Public Class Print

    Public Shared Sub GenerujDenniDataproTisk(IDUzivatel As Integer, Den As Date, Guid As String)
        Try
            ' The UPDATE at the end filters on this ID, so if no row has it, the statement changes
            ' nothing.
            Dim ID As Integer = Database.NewID("PERSONALISTIKA_VykazPrace_Detaily_Print")

            Dim strsql As String
            Dim sUzivatelCasy As UzivatelCasy = Uzivatel.GetUzivatelCasy(IDUzivatel, Den)

            ' GetUzivatelCasy returns exactly this value when no entry was found or the column was
            ' NULL, so comparing against it detects missing times.
            Dim datNulovy As New Date(1900, 1, 1, 0, 0, 0)
            Dim dobaObedka As New TimeSpan(0, 0, 0)
            Dim doba As New TimeSpan(0, 0, 0)

            'Výpočet doby obedové pauzy a doby po odečtení pauzy
            If sUzivatelCasy.ZacatekObedniPauzy <> datNulovy And sUzivatelCasy.KonecObedniPauzy <> datNulovy Then
                ' Lunch length is computed only when both ends are known; otherwise it stays zero.
                ' For example, 11:30 to 12:00 gives 30 minutes.
                dobaObedka = sUzivatelCasy.KonecObedniPauzy - sUzivatelCasy.ZacatekObedniPauzy
            End If
            If sUzivatelCasy.KonecPracovniDoby <> datNulovy And sUzivatelCasy.ZacatekPracovniDoby <> datNulovy Then
                ' Net time is the end minus the start minus lunch. When lunch is zero, both IIf
                ' branches give the same value. For example, 7:00 to 15:30 with a 30-minute lunch
                ' gives 8 hours.
                doba = IIf(dobaObedka.Ticks = 0, sUzivatelCasy.KonecPracovniDoby - sUzivatelCasy.ZacatekPracovniDoby, sUzivatelCasy.KonecPracovniDoby - sUzivatelCasy.ZacatekPracovniDoby - dobaObedka)
            End If

            ' Missing times become NULL and known ones are formatted by Database.cSQLDat. Zero
            ' durations store NULL text, but the minutes columns still receive 0. The holiday flag
            ' is written as 1 or 0.
            strsql = "UPDATE PERSONALISTIKA_VykazPrace_Detaily_Print SET ID_Uzivatel=" & IDUzivatel & ", " & _
                "ID_Smena=" & sUzivatelCasy.IDsmena & ", " & _
                "Den=" & Den.Day & ", " & _
                "Mesic=" & Den.Month & ", " & _
                "Rok=" & Den.Year & ", " & _
                "PracovniDobaZacatek=" & IIf(sUzivatelCasy.ZacatekPracovniDoby = datNulovy, "NULL", Database.cSQLDat(sUzivatelCasy.ZacatekPracovniDoby)) & ", " & _
                "PracovniDobaKonec=" & IIf(sUzivatelCasy.KonecPracovniDoby = datNulovy, "NULL", Database.cSQLDat(sUzivatelCasy.KonecPracovniDoby)) & ", " & _
                "ObedniPauzaZacatek=" & IIf(sUzivatelCasy.ZacatekObedniPauzy = datNulovy, "NULL", Database.cSQLDat(sUzivatelCasy.ZacatekObedniPauzy)) & ", " & _
                "ObedniPauzaKonec=" & IIf(sUzivatelCasy.KonecObedniPauzy = datNulovy, "NULL", Database.cSQLDat(sUzivatelCasy.KonecObedniPauzy)) & ", " & _
                "Denvtydnu='" & Tools.TranslateDaysOfWeek(Den.DayOfWeek) & "', " & _
                "JeSvatek=" & IIf(Core.DateTime.mdDateTime.JeSvatek(Den), 1, 0) & ", " & _
                "DobaObedovePauzyText=" & IIf(dobaObedka.Ticks = 0, "NULL", "'" & Tools.GetTimeIntervalToString(dobaObedka) & "'") & " , " & _
                "DobaPracovniDobyText=" & IIf(doba.Ticks = 0, "NULL", "'" & Tools.GetTimeIntervalToString(doba) & "'") & " , " & _
                "DobaObedovePauzyMinuty=" & Database.cSQLnum(dobaObedka.TotalMinutes) & " , " & _
                "DobaPracovniDobyMinuty=" & Database.cSQLnum(doba.TotalMinutes) & " , " & _
                "Guid=@Guid WHERE ID=" & ID

            Dim query As New Data.SqlClient.SqlCommand(strsql, Database.Connection)
            Try
                ' Guid is the only bound parameter, and a Nothing Guid is stored as an empty
                ' string.
                query.Parameters.AddWithValue("@Guid", If(Guid, ""))
                query.ExecuteNonQuery()
            Finally
                ' The command is released even when execution throws, before the outer Catch runs.
                Database.Close(query)
            End Try
            Exit Sub
        Catch
            ' Any failure, including one in NewID or GetUzivatelCasy, only shows its message, and
            ' the sub returns normally.
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
