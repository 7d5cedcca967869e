' Reads one text value from the a_Ciselnik table and picks the column by number, so one row ID can
' carry several value columns.
Namespace NETCore.Ciselniky
Public Class Ciselnik

    ''' <summary>
    ''' cSloupec builds the column name, so GetItem(5, 2) reads Val_2 of row 5. A missing row, a
    ''' NULL value or an exception all give "". Errors are also reported through the events channel
    ''' or a message box. The reader and command are handed to Database.Close in Finally.
    ''' </summary>
    Public Shared Function GetItem(ByVal ID As Integer, Optional ByVal cSloupec As Integer = 1) As String
        Dim cmd As New SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Try
            cmd.CommandText = "SELECT Val_" & cSloupec & " from a_Ciselnik with (nolock) where ID=" & ID
            cmd.Connection = Database.Connection
            reader = cmd.ExecuteReader
            If reader.Read Then
                GetItem = Microsoft.VisualBasic.Trim(reader("Val_" & cSloupec) & "")
            Else
                GetItem = ""
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            GetItem = ""
        Finally
            Database.Close(reader, cmd)
        End Try
    End Function

End Class
End Namespace
