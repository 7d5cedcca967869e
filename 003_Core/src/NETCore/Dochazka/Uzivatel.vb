' Reads one user's attendance times for a calendar day from PERSONALISTIKA_VykazPrace_Detaily. Two
' queries run in turn on Database.Connection: rows with ID_Akce=1 give the shift and the work
' start and end, and rows with ID_Akce=3 give the lunch break. Only the first row of each query is
' used. Absent values come back as 1 January 1900 midnight, which Print treats as missing.
Imports System.Data.SqlClient

Namespace NETCore.Dochazka
Public Class Uzivatel

     Public Shared Function GetUzivatelCasy(IDUzivatel As Integer, Den As Date) As UzivatelCasy
        Dim cmd As SqlCommand
        Dim Casy As UzivatelCasy
        Dim monthDateStart As New Date(1900, 1, 1, 0, 0, 0)
        Dim dr As SqlDataReader
        ' The day bounds are day.month.year text literals compared strictly, so entries stamped
        ' exactly at 0:00:00 or 23:59:59 are excluded.
        cmd = New SqlClient.SqlCommand("SELECT ID_Smena,isnull(Datum,'1.1.1900 00:00:00') as DatumPocatek , isnull(DatumProtiAkce,'1.1.1900 00:00:00') as DatumKonec FROM PERSONALISTIKA_VykazPrace_Detaily WHERE ID_Akce=1 AND ID_Uzivatel=" & IDUzivatel & " AND Datum > ' " & Den.Day & "." & Den.Month & "." & Den.Year & " 0:00:00' AND Datum  < '" & Den.Day & "." & Den.Month & "." & Den.Year & " 23:59:59'  ", Database.Connection)
        dr = cmd.ExecuteReader
        Try
            ' With no matching row, the shift is set to -1 and both work times are set to the 1900
            ' marker.
            If dr.Read Then
                Casy.ZacatekPracovniDoby = dr.Item("DatumPocatek")
                Casy.KonecPracovniDoby = dr.Item("DatumKonec")
                Casy.IDsmena = dr.Item("ID_Smena")
            Else
                Casy.ZacatekPracovniDoby = monthDateStart
                Casy.KonecPracovniDoby = monthDateStart
                Casy.IDsmena = -1
            End If
        Finally
            ' The first reader and command are closed even if reading fails, before the connection
            ' is reused for the break query.
            Database.Close(dr, cmd)
        End Try

        'Zjistit pro každý den začátek a konec přestávky
        cmd = New SqlClient.SqlCommand("SELECT isnull(Datum,'1.1.1900 00:00:00') as DatumPocatek, isnull(DatumProtiAkce,'1.1.1900 00:00:00') as DatumKonec FROM PERSONALISTIKA_VykazPrace_Detaily WHERE ID_Akce=3 AND ID_Uzivatel=" & IDUzivatel & " AND Datum > ' " & Den.Day & "." & Den.Month & "." & Den.Year & " 0:00:00' AND Datum  < '" & Den.Day & "." & Den.Month & "." & Den.Year & " 23:59:59'  ", Database.Connection)
        dr = cmd.ExecuteReader
        ' The same first-row rule applies here. When there is no break, both ends get the marker,
        ' so Print computes a zero lunch.
        If dr.Read Then
            Casy.ZacatekObedniPauzy = dr.Item("DatumPocatek")
            Casy.KonecObedniPauzy = dr.Item("DatumKonec")
        Else
            Casy.ZacatekObedniPauzy = monthDateStart
            Casy.KonecObedniPauzy = monthDateStart
        End If
        Database.Close(dr, cmd)

        Return Casy
    End Function

End Class
End Namespace
