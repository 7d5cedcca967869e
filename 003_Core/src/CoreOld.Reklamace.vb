' Reads REKLAMACE, DOKLADY_Polozky and VRACENKY_Polozky rows through ADO recordsets on the shared
' ADO connection, and shows a modal message form. Each lookup opens a query, reads only the first
' row if there is one, then closes the recordset; -1 is the not-found result for the ID lookups.
' Several functions chain two queries: the REKLAMACE row gives ID_Polozka_Doklad, which then
' selects the DOKLADY_Polozky row.
Imports Core.CurrentConnection.mdCurrent
Partial Public Class CoreOld


    Public Function REKLAMACE_GetIDFrom(ByVal IDPolozkaDobropisu As Integer) As Integer
        Try
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOKLADY_Polozky where ID=" & IDPolozkaDobropisu, ADO, 2, 3)
            If (rs.EOF = False) Then
            End If
            rs.Close()
            ' Finds the REKLAMACE row whose ID_Polozka_Doklad is the given ID; Val turns a null ID
            ' into 0, and with several matches only the first row returned is used.
            rs.Open("SELECT * from REKLAMACE where ID_Polozka_Doklad=" & IDPolozkaDobropisu, ADO, 2, 3)
            If (rs.EOF = False) Then
                REKLAMACE_GetIDFrom = Val(rs.Fields("ID").Value & "")
            Else
                REKLAMACE_GetIDFrom = -1
            End If
            rs.Close()
            rs = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            REKLAMACE_GetIDFrom = -1
        End Try
    End Function


    Public Function REKLAMACE_Naskladnit(ByVal IDReklamace As Integer, ByVal IDSkladKarta As Integer, ByVal GUID As Object) As Boolean
    End Function
    ''' <summary>
    ''' Returns the raw GUID field value, or Nothing when no REKLAMACE row has this ID; there is no
    ''' Try block, so database errors reach the caller.
    ''' </summary>
    Public Function REKLAMACE_GUID(ByVal IDReklamace As Integer) As Object
        Dim rs As New ADODB.Recordset

        rs.Open("SELECT * from REKLAMACE where ID=" & IDReklamace, ADO, 2, 3)
        If (rs.EOF = False) Then
            REKLAMACE_GUID = rs.Fields("GUID").Value
        Else
            REKLAMACE_GUID = Nothing
        End If
        rs.Close()
        rs = Nothing
    End Function
    Public Function REKLAMACE_SkladKarta(ByVal IDReklamace As Integer) As Object
        Dim rs As New ADODB.Recordset
        Dim IDPolozkaDoklad As Integer = -1
        ' If no REKLAMACE row matches, IDPolozkaDoklad keeps -1 and the second query below runs
        ' with ID=-1.
        rs.Open("SELECT * from REKLAMACE where ID=" & IDReklamace, ADO, 2, 3)
        If (rs.EOF = False) Then
            IDPolozkaDoklad = rs.Fields("ID_Polozka_Doklad").Value
        End If
        rs.Close()
        rs.Open("SELECT * from DOKLADY_Polozky where ID=" & IDPolozkaDoklad, ADO, 2, 3)
        If (rs.EOF = False) Then
            ' The result is the field value as read, typed Object, so it can be DBNull rather than
            ' an integer.
            REKLAMACE_SkladKarta = rs.Fields("ID_SkladKarta").Value
        Else
            REKLAMACE_SkladKarta = -1
        End If
        rs.Close()
        rs = Nothing
    End Function
    Public Function REKLAMACE_IDDoklad(ByVal IDReklamace As Integer) As Object
        Dim rs As New ADODB.Recordset
        Dim IDPolozkaDoklad As Integer = -1
        rs.Open("SELECT * from REKLAMACE where ID=" & IDReklamace, ADO, 2, 3)
        If (rs.EOF = False) Then
            IDPolozkaDoklad = rs.Fields("ID_Polozka_Doklad").Value
        End If
        rs.Close()
        rs.Open("SELECT * from DOKLADY_Polozky where ID=" & IDPolozkaDoklad, ADO, 2, 3)
        If (rs.EOF = False) Then
            REKLAMACE_IDDoklad = rs.Fields("ID_Doklad").Value
        Else
            REKLAMACE_IDDoklad = -1
        End If
        rs.Close()
        rs = Nothing
    End Function
    Public Function REKLAMACE_IDPolozkaDoklad(ByVal IDReklamace As Integer) As Object
        Dim rs As New ADODB.Recordset
        Dim IDPolozkaDoklad As Integer = -1
        rs.Open("SELECT * from REKLAMACE where ID=" & IDReklamace, ADO, 2, 3)
        If (rs.EOF = False) Then
            IDPolozkaDoklad = rs.Fields("ID_Polozka_Doklad").Value
        End If
        rs.Close()
        rs.Open("SELECT * from DOKLADY_Polozky where ID=" & IDPolozkaDoklad, ADO, 2, 3)
        If (rs.EOF = False) Then
            ' Returns the item ID itself, so any result other than -1 shows that both the
            ' REKLAMACE row and its DOKLADY_Polozky row exist.
            REKLAMACE_IDPolozkaDoklad = rs.Fields("ID").Value
        Else
            REKLAMACE_IDPolozkaDoklad = -1
        End If
        rs.Close()
        rs = Nothing
    End Function

    Public Function ZPLISTY_GetIDFrom(ByVal IDPolozkaDokladu As Integer) As Integer
        Try
            Dim rs As New ADODB.Recordset
            ' Takes ID_Vracenka from the first VRACENKY_Polozky row that references the item; the
            ' query has no ORDER BY, so with several matches the chosen row is not fixed.
            rs.Open("SELECT * from VRACENKY_Polozky where ID_Doklad_Polozka=" & IDPolozkaDokladu, ADO, 2, 3)
            If (rs.EOF = False) Then
                ZPLISTY_GetIDFrom = Val(rs.Fields("ID_Vracenka").Value & "")
            Else
                ZPLISTY_GetIDFrom = -1
            End If
            rs.Close()
            rs = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            ZPLISTY_GetIDFrom = -1
        End Try
    End Function

    Public Function MSG(ByVal TypZpravy As Core.Enums.MSGType, ByVal Tlacitka As Core.Enums.MSGButon, ByVal Nadpis As String, ByVal Text As String) As Core.Enums.MSGResponse
        ' Resp is read after ShowDialog returns, when the user has closed the form, and before
        ' Dispose is called.
        Dim frm As New MessageBox(TypZpravy, Tlacitka, Nadpis, Text)
        frm.ShowDialog()
        MSG = frm.Resp
        frm.Dispose()
    End Function
End Class
