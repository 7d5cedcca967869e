Imports Infragistics.Win.UltraWinGrid
Imports System.Reflection
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Imports Core.NETCore.UserInterface
Namespace NETCore.CRM
Public Class UI

    Public Shared Function AddSession(ByVal IDKontakt As Integer, ByVal Typ As Integer, ByVal Priorita As Core.[Global].Enums.Priority, ByVal Text As String, ByVal Poznamka As String, ByVal Uzavreno As Boolean) As Integer
        Dim SqlCmd As New SqlCommand
        ' The ID is taken before the Try, so a failure here propagates without the error display
        ' below.
        Dim ID As Integer = Database.NewID("SYSTEM_Kontakty_CRM_Session")
        Try
            ' The UPDATE only changes an existing row whose ID equals the reserved value; if there
            ' is none, zero rows change and the ID is still returned. The date comes from the
            ' server clock and the done flag goes in as 1 or 0.
            SqlCmd.CommandText = "UPDATE         SYSTEM_Kontakty_CRM_Session SET " & _
                    "                IDKontakt=" & IDKontakt & ", " & _
                    "                       Datum=GetDate() , " & _
                    "                       IDTypCRMKontakt=" & Typ & ", " & _
                    "                       Popis=@Popis, " & _
                    "                       Duvod=@Duvod, " & _
                    "                       IDUzivatelEdit=-1, " & _
                    "                       CRM_Done=" & IIf(Uzavreno, 1, 0) & _
                    " " & _
                    "WHERE           ID=" & ID
            ' Appending an empty string turns Nothing into "", so neither parameter carries a
            ' null; Poznamka fills Popis and Text fills Duvod.
            SqlCmd.Parameters.AddWithValue("@Popis", Poznamka & "")
            SqlCmd.Parameters.AddWithValue("@Duvod", Text & "")
            SqlCmd.Connection = Database.Connection
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown or logged depending on the interface type and is then rethrown, so
            ' no ID is returned when the update failed.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Throw
        Finally
            Database.Close(SqlCmd)
        End Try
        Return ID
    End Function

End Class
End Namespace
