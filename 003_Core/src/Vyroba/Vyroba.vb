' Keeps rows of VYROBA_Sessions and fills in their columns by session ID. Add obtains an ID from
' NETCore.Database.NewID, writes the product, GetServerDateTime and the current user onto that
' row, and returns the ID. The Insert_ subs then take that ID to set ID_Prijemka, ID_Vydejka,
' DatumStart and DatumKonec.
Imports Core.NETCore
Namespace Vyroba
Public Class Vyroba
    Public Shared Function Add(ByVal IDVyrobek As Integer) As Integer
        Dim ID As Integer = NETCore.Database.NewID("VYROBA_Sessions")

        Dim ado As New ADODB.Recordset

        ado.Open("SELECT * FROM VYROBA_Sessions where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The row is filled only when a row with the new ID can be read. Otherwise nothing is
        ' written, but the ID is still returned.
        If ado.EOF = False Then
            ado.Fields("ID_Vyrobek").Value = IDVyrobek
            ado.Fields("Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
            ado.Fields("ID_Uzivatel").Value = Core.CurrentConnection.mdCurrent.User.ID
            ado.Update()
        End If

        ado.Close()
        ado = Nothing

        Return ID
    End Function

    Public Shared Sub Insert_Prijemka(ByVal IDSession As Integer, ByVal IDPrijemka As Integer)
        Dim ado As New ADODB.Recordset

        ' The UPDATE runs through Recordset.Open and returns no rows. A session ID with no
        ' matching row changes nothing.
        ado.Open("UPDATE VYROBA_Sessions SET ID_Prijemka=" & IDPrijemka & " where ID=" & IDSession, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ado = Nothing
    End Sub

    Public Shared Sub Insert_Vydejka(ByVal IDSession As Integer, ByVal IDVydejka As Integer)
        Dim ado As New ADODB.Recordset

        ado.Open("UPDATE VYROBA_Sessions SET ID_Vydejka=" & IDVydejka & " where ID=" & IDSession, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ado = Nothing
    End Sub

    Public Shared Sub Insert_StartDateTime(ByVal IDSession As Integer, ByVal Datum As Date)
        Dim ado As New ADODB.Recordset

        ' The date is sent as text in the dd.MM.yyyy HH:mm:ss pattern, day first with a 24-hour
        ' clock. The database must read that order for the stored value to be correct.
        ado.Open("UPDATE VYROBA_Sessions SET DatumStart='" & Format(Datum, "dd.MM.yyyy HH:mm:ss") & "' where ID=" & IDSession, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ado = Nothing
    End Sub

    Public Shared Sub Insert_EndDateTime(ByVal IDSession As Integer, ByVal Datum As Date)
        Dim ado As New ADODB.Recordset

        ado.Open("UPDATE VYROBA_Sessions SET DatumKonec='" & Format(Datum, "dd.MM.yyyy HH:mm:ss") & "' where ID=" & IDSession, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ado = Nothing
    End Sub
End Class
End Namespace
