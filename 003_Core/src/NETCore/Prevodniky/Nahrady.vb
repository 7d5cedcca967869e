Imports System.Data.SqlClient
Imports System.Reflection

Namespace NETCore.Prevodniky
Public Class Nahrady
    ''' <summary>
    ''' Returns the ID of the existing pair in either direction, or the ID of a new row, or -1 on
    ''' bad input or error.
    ''' </summary>
    Public Shared Function Create(ByVal IDSkupina As Integer, ByVal IDSkupinaNahrada As Integer, ByVal Poznamka As String) As Integer
        Try


            If IDSkupina = -1 Or IDSkupinaNahrada = -1 Then Return -1

            ' Both groups are flagged before any lookup, so this happens even when the pair
            ' already exists and its ID is returned.
            Produkty.Skupina.ReplacingState(IDSkupina) = True
            Produkty.Skupina.ReplacingState(IDSkupinaNahrada) = True

            Dim command As New SqlCommand("SELECT ID FROM   SKLAD_Produkty_Nahrady with (nolock) where        ID_Produkt=" & IDSkupina & " AND        ID_Nahrada=" & IDSkupinaNahrada, Database.Connection)
            ' A missing row gives Nothing, and Nothing & "" gives "", which Val turns into 0. So 0
            ' means not found here.
            Dim ID As Integer = Val(command.ExecuteScalar & "")
            Database.Close(command)
            If ID = 0 Then
                ID = -1
            Else
                Return ID
            End If

            ' The pair is treated as symmetric. If a row has ID_Produkt=7 and ID_Nahrada=3, then
            ' Create(3, 7) returns that row's ID.
            command = New SqlCommand("SELECT ID FROM   SKLAD_Produkty_Nahrady with (nolock) where        ID_Produkt=" & IDSkupinaNahrada & " AND        ID_Nahrada=" & IDSkupina, Database.Connection)
            ID = Val(command.ExecuteScalar & "")
            Database.Close(command)
            If ID = 0 Then
                ID = -1
            Else
                Return ID
            End If

            If ID = -1 Then
                Dim NewID As Integer = Database.NewID("SKLAD_Produkty_Nahrady")
                ' The UPDATE fills the row whose ID Database.NewID returned, so no INSERT is run
                ' here. Poznamka passes through CorrectSQLString with a limit of 150.
                command = New SqlCommand("UPDATE     SKLAD_Produkty_Nahrady SET        ID_Produkt=" & IDSkupina & ",            Poznamka='" & Database.CorrectSQLString(Poznamka, 150) & "',            ID_Nahrada=" & IDSkupinaNahrada & " WHERE      ID=" & NewID, Database.Connection)

                command.ExecuteNonQuery()
                Database.Close(command)
                Return NewID
            End If

        Catch ex As Exception
            ' The error goes to the private event list or to a message box, depending on the
            ' user's interface type. In both cases -1 is returned.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Checks both directions, like Create. When IgnoreID is positive, that row is left out, so an
    ''' edited row does not count as its own duplicate.
    ''' </summary>
    Public Shared Function Exist(ByVal IDSkupina As Integer, ByVal IDSkupinaNahrada As Integer, Optional ByVal IgnoreID As Integer = -1) As Boolean
        If IDSkupina = -1 Or IDSkupinaNahrada = -1 Then Return False
        Dim command As New SqlCommand("SELECT count(ID) FROM   SKLAD_Produkty_Nahrady with (nolock) where        ID_Produkt=" & IDSkupina & " AND " & "       ID_Nahrada=" & IDSkupinaNahrada & IIf(IgnoreID > 0, " AND ID<>" & IgnoreID, ""), Database.Connection)
        If Val(command.ExecuteScalar & "") > 0 Then
            Exist = True
        Else
            Exist = False
        End If
        Database.Close(command)
        ' Returns early when the first direction matches, because the second query would overwrite
        ' Exist.
        If Exist = True Then Exit Function

        command = New SqlCommand("SELECT count(ID) FROM   SKLAD_Produkty_Nahrady with (nolock) where        ID_Produkt=" & IDSkupinaNahrada & " AND " & "       ID_Nahrada=" & IDSkupina & IIf(IgnoreID > 0, " AND ID<>" & IgnoreID, ""), Database.Connection)
        If Val(command.ExecuteScalar & "") > 0 Then
            Exist = True
        Else
            Exist = False
        End If
        Database.Close(command)
    End Function

End Class
End Namespace
