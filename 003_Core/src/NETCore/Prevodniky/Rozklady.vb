Imports System.Data.SqlClient
Imports System.Reflection

Namespace NETCore.Prevodniky
Public Class Rozklady
    ''' <summary>
    ''' Returns the ID of the row matching all four values, or the ID of a new row, or -1. Unlike
    ''' Nahrady, the reverse direction is not checked.
    ''' </summary>
    Public Shared Function Create(ByVal IDCelek As Integer, ByVal TypCelku As Enums.TypKarty, ByVal IDDil As Integer, ByVal TypDilu As Enums.TypKarty, Optional ByVal Privlastek As String = "") As Integer
        Try
            If IDCelek = -1 Or IDDil = -1 Then Return -1
            ' Privlastek is not part of the match. An existing row is returned with its stored
            ' Privlastek unchanged.
            Dim command As New SqlCommand("SELECT ID FROM   CROSS_Rozklady with (nolock) where        ID_Celek=" & IDCelek & " AND        ID_Typ_Celek=" & TypCelku & " AND        ID_Dil=" & IDDil & " AND        ID_Typ_Dil=" & TypDilu & "         ", Database.Connection)
            Dim ID As Integer = Val(command.ExecuteScalar & "")
            Database.Close(command)
            ' As in Nahrady, an empty result reaches Val as "" and gives 0, meaning not found.
            If ID = 0 Then
                ID = -1
            Else
                Return ID
            End If

            If ID = -1 Then
                'Only new
                Dim NewID As Integer = Database.NewID("CROSS_Rozklady")
                ' The UPDATE fills the row reserved by Database.NewID. The enum values are written
                ' as their numbers, and Privlastek is limited to 25 by CorrectSQLString.
                command = New SqlCommand("UPDATE     CROSS_Rozklady SET        ID_Celek=" & IDCelek & ",            ID_Typ_Celek=" & TypCelku & ",            ID_Dil=" & IDDil & ",            ID_Typ_Dil=" & TypDilu & ",            Privlastek='" & Database.CorrectSQLString(Privlastek, 25) & "' WHERE      ID=" & NewID, Database.Connection)

                command.ExecuteNonQuery()
                Database.Close(command)
                Return NewID
            End If

        Catch ex As Exception
            ' The error is reported by interface type, and -1 is returned so callers can tell it
            ' apart from a real ID.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try
    End Function

End Class
End Namespace
