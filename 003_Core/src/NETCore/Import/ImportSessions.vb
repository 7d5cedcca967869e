' Records import sessions as rows of the CROSS_Import table. CreateSession reserves a row ID
' through Database.NewID, fills in the user, name, file, note and start time, and returns that ID.
' EndSession later stamps the end time and report onto the same row. Callers hand the ID from
' CreateSession to EndSession. Both methods catch every exception and report it either as an event
' or as a message box, depending on the current user's interface type.
Imports System.Data.SqlClient
Imports System.Reflection

Namespace NETCore.Import


Public Class ImportSessions

    '''<summary>
    ''' Vytvoří nový Import Session a vrací ID
    ''' </summary>
    Public Shared Function CreateSession(ByVal Nazev As String, ByVal Popis As String, ByVal Soubor As String) As Integer
        Try
            ' The row is created by NewID first, so the following statement is an UPDATE rather
            ' than an INSERT.
            Dim NewID As Integer = Database.NewID("CROSS_Import")
            ' Text values go through CorrectSQLString with per-column length limits of 300, 1500
            ' and 800 before being concatenated into the SQL. Datum and Zacatek both take the
            ' server's time.
            Dim ExeCom As New SqlCommand("UPDATE     CROSS_Import" & _
                "" & " SET        ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "" & "            Nazev='" & Database.CorrectSQLString(Nazev, 300) & "' ," & _
                "" & "            Soubor='" & Database.CorrectSQLString(Soubor, 1500) & "' ," & _
                "" & "            Datum=GetDate()," & _
                "" & "            Zacatek=GetDate()," & _
                "" & "            Poznamka='" & Database.CorrectSQLString(Popis, 800) & "'" & _
                "" & " WHERE      ID=" & NewID, Database.Connection)
            ExeCom.ExecuteNonQuery()
            Database.Close(ExeCom)
            Return NewID
        Catch ex As Exception
            ' Under the Events interface the error is logged as an event instead of shown in a
            ' message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' -1 tells the caller that no session was created. EndSession does not check for it,
            ' and an ID with no matching row simply updates nothing.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Ukončí Import a zanese Report
    ''' </summary>
    Public Shared Sub EndSession(ByVal SSessionID As Integer, ByVal Report As String)
        Try
            Dim ExeCom As New SqlCommand("UPDATE     CROSS_Import" & _
             "" & " SET        Konec = GetDate()," & _
             "" & "            Report = @Report" & _
             "" & " WHERE      ID=" & SSessionID, Database.Connection)
            ' A Nothing report becomes an empty string, because AddWithValue with Nothing would
            ' leave the parameter unsupplied and the command would fail.
            ExeCom.Parameters.AddWithValue("@Report", If(Report, String.Empty))

            ExeCom.ExecuteNonQuery()
            Database.Close(ExeCom)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

End Class

End Namespace
