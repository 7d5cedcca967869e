' Keeps the receiving-check rows in DOKLADY_Prejimka in step with document items in
' DOKLADY_Polozky. UpdateItem reads one item and, if it is marked for stock receipt, passes its
' received quantity and foreign discounted unit price to CreateItem; otherwise DeleteItem removes
' the matching receiving rows and their barcode details. CreateItem updates an existing receiving
' row or fills a newly allocated one. RefreshItemResults recomputes the difference columns of one
' row, and ResetItems clears delivered quantities for a whole document. Every command runs on the
' shared Database.Connection, and errors are shown as an event or a message box depending on the
' user's interface type.
Imports System.Data.SqlClient

Namespace NETCore.Doklady.Prijate
Public Class Prejimka

    Public Shared Function UpdateItem(ByVal ID As Integer, ByVal TypPolozek As Enums.TypZobrazeniPolozek) As Boolean
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim dr As SqlDataReader = Nothing
        Try
            ' The item is returned only when PrijmoutNaSklad=1, so an item not meant for receipt
            ' is handled the same as a missing one.
            cmd = New SqlClient.SqlCommand("SELECT     ID,                    ID_Doklad,                    ID_DodaciList,                    ID_Produkt,                   Mnozstvi_Prijem,                    Cena_MJ_PoSleve_Cizi FROM               DOKLADY_Polozky with (nolock) WHERE              PrijmoutNaSklad=1 AND                    ID=" & ID, Database.Connection)
            dr = cmd.ExecuteReader
            If dr.Read Then
                Dim IDPolozka As Integer = Val(dr("ID") & "")
                ' The receiving row is tied to the invoice ID when showing document items and to
                ' the delivery note ID otherwise. A NULL column becomes "" and then 0 through Val.
                Dim IDDoklad As Integer = Val(IIf(TypPolozek = Enums.TypZobrazeniPolozek.PolozkyDokladu, dr("ID_Doklad") & "", dr("ID_DodaciList") & ""))
                ' The receiving row stores the product's group ID, not the product ID, so the
                ' price list lookup in CreateItem works per group.
                Dim IDSkupina As Integer = NETCore.Produkty.Produkt.IDSkupina(Val(dr("ID_Produkt") & ""))
                Dim Mnozstvi_Prijem As Double = Database.cSysnum(dr("Mnozstvi_Prijem") & "")
                Dim CenaMJ_PoSleve As Double = Database.cSysnum(dr("Cena_MJ_PoSleve_Cizi") & "")
                CreateItem(IDDoklad, IDPolozka, IDSkupina, Mnozstvi_Prijem, CenaMJ_PoSleve)
            Else
                ' When no item matches, the receiving rows that point to this item ID through
                ' ID_Polozka are removed.
                DeleteItem(ID)
            End If
            Database.Close(dr, cmd)
            Return True
        Catch ex As Exception
            ' The command is closed only if it was created before the failure.
            If cmd IsNot Nothing Then Database.Close(dr, cmd)
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        End Try
    End Function


    Public Shared Sub RefreshItemResults(ByVal ID As Integer)
        'aktualizuje obsah reultu v dokladech-přejímka
        Try
            ' NULLs count as 0. For example, delivered 8, invoiced 10 and ordered 12 give
            ' MJ_Rozdil -2 and MJ_RozdilObjednavka -2. A list price of 100 and an invoiced price
            ' of 95 give Cena_Rozdil 5.
            Dim cmd As New SqlCommand("UPDATE     DOKLADY_Prejimka SET        MJ_Rozdil = isnull(DOKLADY_Prejimka.MJ_Dodano,0) - isnull(DOKLADY_Prejimka.MJ_Fakturace,0) ,            MJ_RozdilObjednavka = isnull(DOKLADY_Prejimka.MJ_Fakturace,0) - isnull(DOKLADY_Prejimka.MJ_Objednano,0) ,             Cena_Rozdil = isnull(DOKLADY_Prejimka.Cena_Cenik,0) - isnull(DOKLADY_Prejimka.Cena_Fakturace,0)  FROM       DOKLADY_Prejimka WHERE      ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' With delivered set to 0, the difference becomes minus the invoiced quantity, e.g. invoiced
    ''' 10 gives -10, which matches the formula in RefreshItemResults. This applies to every row of
    ''' the document.
    ''' </summary>
    Public Shared Sub ResetItems(ByVal IDDoklad As Integer)
        'nastaví položky na hodnoty 0 pro MJ_Dodano v případě potřeby znovu zapojit skenování
        Dim cmd As New SqlCommand("UPDATE DOKLADY_Prejimka SET MJ_Dodano = 0.0, MJ_Rozdil = isnull(MJ_Fakturace,0) * -1 WHERE ID_Doklad=" & IDDoklad, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub

    Public Shared Function CreateItem(ByVal IDDoklad As Integer, ByVal IDPolozka As Integer, ByVal IDSkupina As Integer, ByVal MJFakturace As Double, ByVal CenaFakturace As Double) As Boolean
        'opraví/doplní položku
        Try
            ' The list price comes from the price list of the document's supplier for this product
            ' group.
            Dim CenaCenik As Double = NETCore.Partneri.Dodavatel.Cenik.Cena(IDSkupina, Doklad.IDDodavatel(IDDoklad))
            ' This first UPDATE does not touch the difference columns, so an existing row keeps
            ' its old differences until RefreshItemResults runs for it.
            Dim cmd As New SqlCommand("UPDATE     DOKLADY_Prejimka SET                   ID_Produkt=" & IDSkupina & " ,            MJ_Fakturace=" & Database.cSQLnum(MJFakturace) & " ,            Cena_Fakturace=" & Database.cSQLnum(CenaFakturace) & " ,            Cena_Cenik=" & Database.cSQLnum(CenaCenik) & " WHERE      ID_Polozka=" & IDPolozka & " AND            ID_Doklad=" & IDDoklad, Database.Connection)
            ' Zero affected rows means no receiving row exists yet for this item and document
            ' pair.
            If cmd.ExecuteNonQuery = 0 Then 'když se položka ještě na přejímce nenachází
                Database.Close(cmd)
                ' Fills the row whose ID Database.NewID returns. Ordered and delivered start at 0,
                ' so the differences follow the RefreshItemResults formulas. For example, invoiced
                ' 5 at 90 against a list price of 100 gives MJ_Rozdil -5, MJ_RozdilObjednavka 5
                ' and Cena_Rozdil 10.
                cmd = New SqlCommand("UPDATE     DOKLADY_Prejimka SET                   ID_Doklad=" & IDDoklad & " ,            ID_Polozka=" & IDPolozka & ",            ID_Produkt=" & IDSkupina & " ,            MJ_Fakturace=" & Database.cSQLnum(MJFakturace) & " ,            MJ_Objednano=0.0 ,            MJ_RozdilObjednavka=" & Database.cSQLnum(MJFakturace) & " ,            MJ_Dodano=0.0 ,            MJ_Rozdil=" & Database.cSQLnum(MJFakturace) & " * -1 ,            Cena_Fakturace=" & Database.cSQLnum(CenaFakturace) & " ,            Cena_Cenik=" & Database.cSQLnum(CenaCenik) & ",             Cena_Rozdil=" & Database.cSQLnum(CenaCenik - CenaFakturace) & "  WHERE      ID=" & Database.NewID("DOKLADY_Prejimka"), Database.Connection)
                cmd.ExecuteNonQuery()
            End If
            Database.Close(cmd)
            Return True
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        End Try
    End Function

    Private Shared Function DeleteItem(ByVal ID As Integer) As Boolean
        Try
            ' One batch runs two statements. Barcode details are found by joining to the receiving
            ' rows, so they have to be deleted first, while those rows still exist. ID here is the
            ' document item ID.
            Dim cmd As New SqlCommand("DELETE DOKLADY_Prejimka_BarCodeDetails FROM DOKLADY_Prejimka_BarCodeDetails JOIN DOKLADY_Prejimka ON DOKLADY_Prejimka_BarCodeDetails.ID_Polozka=DOKLADY_Prejimka.ID Where DOKLADY_Prejimka.ID_Polozka=" & ID & " " & "DELETE DOKLADY_Prejimka WHERE ID_Polozka=" & ID & "", Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        End Try
    End Function

End Class
End Namespace
