' Merges stock groups, products and stock cards into target records, and recalculates FIFO stock
' consumption for a stock card. Merging cascades downward. SloucitSkupiny pairs each product of
' the source group with the target group's product for the same supplier, and SloucitProdukty
' pairs each stock card with the target product's card in the same warehouse. SloucitKarty then
' moves every referencing row to the target card before the source records are deleted. The FIFO
' recalculation resets a card's document items, allocates each outgoing item against open incoming
' items (oldest first), records each allocation in SKLAD_Karty_FIFO, then updates the card's FIFO
' quantity, price and value; while items are rewritten their IDs sit in GLOBAL_TriggerException
' and are removed again in Finally blocks.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Core.NETCore.Doklady
Imports Core.NETCore.Produkty

Namespace NETCore.Produkty
Public Class Slucovani

    ''' <summary>
    ''' Merges the source group into the target group one product at a time, and deletes the source
    ''' group only when every product merge succeeded. Returns False on an exception or when
    ''' Skupina.Delete fails. When any product merge fails, no explicit Return is reached, so the
    ''' Boolean default False comes back.
    ''' </summary>
    Public Shared Function SloucitSkupiny(ByVal IDSkupina As Integer, ByVal IDSkupinaKeSlouceni As Integer, ByVal Preuctovat As Boolean, ByVal ShowProgress As Boolean) As Boolean
        If ShowProgress Then UserInterface.UI.TaskShow(Nothing, Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2905#>"), Translator.LocalizedStringByKey("<LS:2906#>"))

        Dim cm As New SqlCommand
        cm.Connection = Database.Connection

        ' Collects failures from individual product merges without stopping the loop, so the
        ' remaining products are still merged.
        Dim Err As Boolean = False
        Dim dr As SqlDataReader
        Try
            ' Only rows at ID_Level 2 whose ID_Parent is the source group are treated as its
            ' products.
            cm.CommandText = "SELECT ID, ID_Dodavatel FROM SKLAD_Produkty WHERE ID_Parent=" & IDSkupinaKeSlouceni & " AND ID_Level=2 "
            dr = cm.ExecuteReader
            Do While dr.Read
                Dim IDProdukt As Integer = dr("ID")
                Dim IDDodavatel As Integer = dr("ID_Dodavatel")
                ' The counterpart product in the target group is looked up by the same supplier
                ' ID.
                Dim IDProdukt2 As Integer = Produkt.GetID(IDSkupina, IDDodavatel, True)
                ' A failed product merge is recorded in Err rather than thrown, so the loop moves
                ' on to the next product.
                If Not SloucitProdukty(IDProdukt2, IDProdukt, Preuctovat, ShowProgress) Then Err = True
            Loop
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
            Return False
        Finally
            ' Runs after the Return False in Catch as well, so the reader and command are closed
            ' on both paths.
            Database.Close(dr, cm)
        End Try
        ' When any product merge failed, this block is skipped: the source group stays in place
        ' and the function falls off its end with False.
        If Not Err Then
            If Skupina.Delete(IDSkupinaKeSlouceni) Then
                ' Closes the progress window opened at the start, on both the success and the
                ' failed-delete path.
                UserInterface.UI.TaskHide()
                Return True
            Else
                UserInterface.UI.TaskHide()
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Merges the source product into the target product card by card. For each card of the source
    ''' product, Karta.GetID returns the target product's card in the same warehouse, and
    ''' SloucitKarty moves everything onto it. The source product is deleted only if no card merge
    ''' failed. Otherwise, as in SloucitSkupiny, the function ends without a Return and yields
    ''' False.
    ''' </summary>
    Public Shared Function SloucitProdukty(ByVal IDProdukt As Integer, ByVal IDProduktKeSlouceni As Integer, ByVal Preuctovat As Boolean, ByVal ShowProgress As Boolean) As Boolean
        If ShowProgress Then
            UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2908#>"))
        End If
        Dim Err As Boolean = False

        Dim cm As New SqlCommand
        cm.Connection = Database.Connection

        Dim dr As SqlDataReader

        Try
            ' Selects every stock card of the source product, across all warehouses.
            cm.CommandText = "SELECT ID, ID_Produkt,ID_Sklad FROM SKLAD_Karty WHERE ID_Produkt=" & IDProduktKeSlouceni & " "
            dr = cm.ExecuteReader
            Do While dr.Read
                Dim IDKarta As Integer = dr("ID")
                ' Concatenating with "" turns a database NULL into an empty string, and Val of
                ' that is 0, so a missing warehouse does not throw on conversion.
                Dim IDSklad As Integer = Val(dr("ID_Sklad") & "")

                Dim IDKarta2 As Integer = Sklad.SkladoveKarty.Karta.GetID(IDProdukt, IDSklad, True)
                If Not SloucitKarty(IDKarta2, IDKarta, Preuctovat, ShowProgress) Then Err = True
            Loop
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
            Return False
        Finally
            Database.Close(dr, cm)
        End Try
        ' Any failed card merge keeps the source product, and the function returns the Boolean
        ' default False.
        If Not Err Then
            If Produkt.Delete(IDProduktKeSlouceni, False) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Merges the source card into the target card. Items of both cards are first listed in
    ''' GLOBAL_TriggerException, and the FIFO state of both cards is reset. Document items are then
    ''' repointed to the target card and product, and the target card's FIFO is recomputed. Rows in
    ''' the other tables are repointed next, and the source card is deleted last. The Finally block
    ''' reposts (when Preuctovat) and unlists the items even after a failure.
    ''' </summary>
    Public Shared Function SloucitKarty(ByVal IDSkladovaKarta As Integer, ByVal IDSkladovaKartaKeSlouceni As Integer, ByVal Preuctovat As Boolean, ByVal ShowProgress As Boolean) As Boolean
        Dim cm As New SqlCommand
        cm.Connection = Database.Connection
        Try
            If ShowProgress Then UserInterface.UI.TaskShow(Nothing, "Sloučení skladových karet", "Probíhá sloučení skladových karet...", "")


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2909#>"))
            ' IDs are collected from both cards before anything moves, so every item touched by
            ' the merge gets a GLOBAL_TriggerException row of type DOKLADY_Polozky.
            cm.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE  ID_SkladKarta=" & IDSkladovaKarta & " OR        ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & " "
            ' SqlCommand.CommandTimeout is measured in seconds, so 600000 lets each statement run
            ' for about 166 hours.
            cm.CommandTimeout = 600000
            Dim dr As SqlDataReader = cm.ExecuteReader

            Do While dr.Read
                AddTriggerException(dr("ID"), TriggerExceptions.DOKLADY_Polozky)
            Loop
            ' The reader must be closed before the same command object executes the next
            ' statement.
            dr.Close()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2910#>"))
            ' Three statements reset the target card. First its FIFO rows are deleted and all its
            ' items get Sklad_Uzavreno=-1 with zero free quantity. Then items with a positive
            ' Mnozstvi_Prijem or a negative Mnozstvi_Vydej are reopened (Sklad_Uzavreno=1) with
            ' that amount free. Example: Prijem 10 gives free 10, Vydej -3 gives free 3, and Vydej
            ' 5 stays at -1 with 0 free.
            cm.CommandText = "DELETE SKLAD_Karty_FIFO WHERE ID_SkladKarta=" & IDSkladovaKarta & " UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=-1, Sklad_Mnozstvi_Volne =0.0 WHERE ID_SkladKArta=" & IDSkladovaKarta & "  UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=1, Sklad_Mnozstvi_Volne = CASE WHEN isnull(Mnozstvi_Prijem,0.0)>0 THEN Mnozstvi_Prijem WHEN isnull(Mnozstvi_Vydej,0.0) < 0.0 THEN ABS(Mnozstvi_Vydej) END WHERE ID_SkladKArta=" & IDSkladovaKarta & " AND (isnull(Mnozstvi_Prijem,0.0)>0.0 OR isnull(Mnozstvi_Vydej,0.0) < 0.0 ) "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2911#>"))
            ' Applies the same reset to the source card, so its items reach the target card
            ' already reset and no FIFO rows still point at it.
            cm.CommandText = "DELETE SKLAD_Karty_FIFO WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & " UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=-1, Sklad_Mnozstvi_Volne =0.0 WHERE ID_SkladKArta=" & IDSkladovaKartaKeSlouceni & "  UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=1, Sklad_Mnozstvi_Volne = CASE WHEN isnull(Mnozstvi_Prijem,0.0)>0 THEN Mnozstvi_Prijem WHEN isnull(Mnozstvi_Vydej,0.0) < 0.0 THEN ABS(Mnozstvi_Vydej) END WHERE ID_SkladKArta=" & IDSkladovaKartaKeSlouceni & " AND (isnull(Mnozstvi_Prijem,0.0)>0.0 OR isnull(Mnozstvi_Vydej,0.0) < 0.0 ) "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            ' Product and group IDs are read while the source card still exists. The UPDATE
            ' statements below use them, some keyed by card and others by product or group.
            Dim IDProdukt As Integer = Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladovaKarta)
            Dim IDProduktKeSlouceni As Integer = Sklad.SkladoveKarty.Karta.IDProdukt(IDSkladovaKartaKeSlouceni)

            Dim IDSkupina As Integer = Produkt.IDSkupina(IDProdukt)
            Dim IDSkupinaKeSlouceni As Integer = Produkt.IDSkupina(IDProduktKeSlouceni)


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2912#>"))
            ' The source card's items move only at this point, so the FIFO recalculation that
            ' follows runs over the combined set on the target card.
            cm.CommandText = "UPDATE DOKLADY_Polozky SET ID_Produkt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2913#>"))
            ' Calls the private overload, which reports its own errors instead of throwing, so
            ' this method continues either way.
            Call PrepocetFIFOPohybu(IDSkladovaKarta)

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2914#>"))
            cm.CommandText = "UPDATE SKLAD_Kosik SET ID_Produkt=" & IDProdukt & ", ID_SklKarta=" & IDSkladovaKarta & " WHERE ID_SklKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2915#>"))
            cm.CommandText = "UPDATE SHOP_Basket SET ID_Skupina=" & IDSkupina & ", ID_Produkt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2916#>"))
            cm.CommandText = "UPDATE OBJEDNAVKY_Polozky SET ID_Produkt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2917#>"))
            ' NABIDKY_Polozky is matched by product ID rather than by card.
            cm.CommandText = "UPDATE NABIDKY_Polozky SET ID_Produkt=" & IDProdukt & " WHERE ID_Produkt=" & IDProduktKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2918#>"))
            ' In the INVENTURA tables, ID_Produkt receives the group ID and ID_Podprodukt the
            ' product ID, unlike the other tables updated here.
            cm.CommandText = "UPDATE INVENTURA_Polozky SET ID_Produkt=" & IDSkupina & ", ID_Podprodukt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2919#>"))
            cm.CommandText = "UPDATE INVENTURA_Sklad  SET ID_Produkt=" & IDSkupina & ", ID_Podprodukt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2920#>"))
            cm.CommandText = "UPDATE INVENTURA_SkladAC SET ID_Produkt=" & IDSkupina & ", ID_Podprodukt=" & IDProdukt & ", ID_SkladKarta=" & IDSkladovaKarta & " WHERE ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()


            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2921#>"))
            ' DOKLADY_Prejimka.ID_Produkt is remapped twice: first from source product to target
            ' product, then from source group to target group.
            cm.CommandText = "UPDATE DOKLADY_Prejimka SET ID_Produkt=" & IDProdukt & " WHERE ID_Produkt=" & IDProduktKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            cm.CommandText = "UPDATE DOKLADY_Prejimka SET ID_Produkt=" & IDSkupina & " WHERE ID_Produkt=" & IDSkupinaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2922#>"))
            ' CROSS_Connection is repointed at group level only.
            cm.CommandText = "UPDATE CROSS_Connection  SET ID_Produkt=" & IDSkupina & " WHERE ID_Produkt=" & IDSkupinaKeSlouceni & "  "
            cm.CommandTimeout = 600000
            cm.ExecuteNonQuery()

            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2923#>"))
            ' Returning here still runs Finally, so items are reposted and unlisted even when the
            ' card delete fails.
            If Not Sklad.SkladoveKarty.Karta.Delete(IDSkladovaKartaKeSlouceni) Then Return False


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
            Return False
        Finally
            ' Runs after both success and failure. Because the query names both cards, it covers
            ' items whether or not they were moved. Each item is reposted first when Preuctovat is
            ' set, then its GLOBAL_TriggerException row is removed.
            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2904#>"), Translator.LocalizedStringByKey("<LS:2907#>"), Translator.LocalizedStringByKey("<LS:2924#>"))
            cm.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE  ID_SkladKarta=" & IDSkladovaKarta & " OR        ID_SkladKarta=" & IDSkladovaKartaKeSlouceni & " "
            cm.CommandTimeout = 600000
            Dim dr As SqlDataReader = cm.ExecuteReader
            Do While dr.Read
                If Preuctovat Then
                    Ucto.Uctovani.PreuctovatPolozku(dr("ID"))
                End If
                RemoveTriggerException(dr("ID"), TriggerExceptions.DOKLADY_Polozky)
            Loop
            Database.Close(dr, cm)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts one GLOBAL_TriggerException row holding the numeric type and the item ID. There is
    ''' no error handling here, so a failure propagates to the caller.
    ''' </summary>
    Public Shared Sub AddTriggerException(ByVal ID As Integer, ByVal Type As TriggerExceptions)
        Dim cmd As New SqlCommand("INSERT INTO GLOBAL_TriggerException (Type,ID) SELECT " & Type & ", " & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub

    ''' <summary>
    ''' Deletes the rows matching both type and ID. Errors are reported and swallowed, so cleanup
    ''' loops in callers keep going.
    ''' </summary>
    Public Shared Sub RemoveTriggerException(ByVal ID As Integer, ByVal Type As TriggerExceptions)
        Dim cmd As New SqlCommand("DELETE GLOBAL_TriggerException WHERE Type=" & Type & " AND ID=" & ID, Database.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the given type regardless of ID, including rows added for other cards.
    ''' </summary>
    Public Shared Sub ClearTriggerException(ByVal Type As TriggerExceptions)
        Dim cmd As New SqlCommand("DELETE GLOBAL_TriggerException WHERE Type=" & Type & " ", Database.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally
            Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Lists every document item of the card in GLOBAL_TriggerException. If any step throws, all
    ''' DOKLADY_Polozky rows are cleared, not just this card's, a critical message is shown and
    ''' False is returned.
    ''' </summary>
    Public Shared Function TriggerExceptionCreate(ByVal IDSkladKarta As Integer) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Database.Connection
        cmd.CommandTimeout = 600000
        Dim dr As SqlDataReader
        Try
            cmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE  ID_SkladKarta=" & IDSkladKarta
            dr = cmd.ExecuteReader
            Do While dr.Read
                AddTriggerException(dr("ID"), TriggerExceptions.DOKLADY_Polozky)
            Loop
            Return True
        Catch ex As Exception
            ClearTriggerException(TriggerExceptions.DOKLADY_Polozky)
            MsgBox("Došlo k závažné chybě při zápisu vyjímek automatického kontrolního skladového systému. Kontaktujte správce!" & vbCrLf & "CHYBA: " & ex.ToString(), vbCritical)
            Return False
        Finally
            Database.Close(dr, cmd)
        End Try
    End Function

    ''' <summary>
    ''' Removes the rows for every item currently on the card. RemoveTriggerException swallows
    ''' per-row errors, so False comes only from the query itself.
    ''' </summary>
    Public Shared Function TriggerExceptionDelete(ByVal IDSkladKarta As Integer) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Database.Connection
        cmd.CommandTimeout = 600000
        Dim dr As SqlDataReader
        Try
            cmd.CommandText = "SELECT ID FROM DOKLADY_Polozky WHERE  ID_SkladKarta=" & IDSkladKarta
            dr = cmd.ExecuteReader
            Do While dr.Read
                RemoveTriggerException(dr("ID"), TriggerExceptions.DOKLADY_Polozky)
            Loop
            Return True
        Catch ex As Exception
            MsgBox("Došlo k závažné chybě při výmazu vyjímek automatického kontrolního skladového systému. Kontaktujte správce!" & vbCrLf & "CHYBA: " & ex.ToString(), vbCritical)
            Return False
        Finally
            Database.Close(dr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Values stored in the Type column of GLOBAL_TriggerException. When concatenated into SQL, the
    ''' enum appears as its number, so DOKLADY_Polozky is written as 1.
    ''' </summary>
    Public Enum TriggerExceptions
        DOKLADY_Polozky = 1
    End Enum

    ''' <summary>
    ''' Public entry point for one card. It lists the card's items, recomputes FIFO through the
    ''' private overload, optionally reposts every item, and unlists the items in Finally. If
    ''' listing fails, Exit Sub leaves early, but Finally still runs TriggerExceptionDelete.
    ''' </summary>
    Public Shared Sub PrepocetFIFOPohybu(ByVal IDKarta As Integer, ByVal Preuctovat As Boolean, ByVal ShowProgress As Boolean)
        Try
            If ShowProgress Then UserInterface.UI.TaskShow(Nothing, Translator.LocalizedStringByKey("<LS:2925#>"), Translator.LocalizedStringByKey("<LS:2926#>"), Translator.LocalizedStringByKey("<LS:2927#>"))
            If Not TriggerExceptionCreate(IDKarta) Then Exit Sub

            Call PrepocetFIFOPohybu(IDKarta)

            If Preuctovat Then
                ' Reposting happens only after the recalculation, so each item is posted with the
                ' Cena_MJ_Nakupni that InsertOut has just written.
                Dim cmd As New SqlCommand("SELECT ID FROM DOKLADY_Polozky WHERE  ID_SkladKarta=" & IDKarta, Database.Connection)
                cmd.CommandTimeout = 600000
                Dim dr As SqlDataReader = cmd.ExecuteReader
                Do While dr.Read
                    Ucto.Uctovani.PreuctovatPolozku(dr("ID"))
                Loop
                Database.Close(dr, cmd)
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally
            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2925#>"), Translator.LocalizedStringByKey("<LS:2926#>"), Translator.LocalizedStringByKey("<LS:2928#>"))
            TriggerExceptionDelete(IDKarta)
        End Try
        If ShowProgress Then UserInterface.UI.TaskHide()
    End Sub

    ''' <summary>
    ''' Overwrites Mnozstvi_Prijem of a single item while that item is listed in
    ''' GLOBAL_TriggerException. The row is removed in Finally whether or not the update succeeded.
    ''' No FIFO recalculation happens here.
    ''' </summary>
    Public Shared Sub AktualizaceMnozstvi_Prijem(ByVal IDPolozka As Integer, ByVal Mnozstvi As Double, ByVal ShowProgress As Boolean)
        Dim cmd As New SqlCommand
        cmd.Connection = Database.Connection
        cmd.CommandTimeout = 600000

        Try
            If ShowProgress Then UserInterface.UI.TaskShow(Nothing, Translator.LocalizedStringByKey("<LS:2925#>"), Translator.LocalizedStringByKey("<LS:2926#>"), Translator.LocalizedStringByKey("<LS:2927#>"))
            AddTriggerException(IDPolozka, TriggerExceptions.DOKLADY_Polozky)

            cmd.CommandText = "UPDATE DOKLADY_Polozky SET Mnozstvi_Prijem = " & Database.cSQLnum(Mnozstvi) & "  FROM DOKLADY_Polozky WHERE  ID=" & IDPolozka
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally
            Database.Close(cmd)
            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2925#>"), Translator.LocalizedStringByKey("<LS:2926#>"), Translator.LocalizedStringByKey("<LS:2928#>"))
            RemoveTriggerException(IDPolozka, TriggerExceptions.DOKLADY_Polozky)

        End Try
        If ShowProgress Then UserInterface.UI.TaskHide()
    End Sub

    ''' <summary>
    ''' Deletes one document item, then reposts the documents it belonged to. The document and
    ''' stock-document IDs are read before the DELETE, while the item row still exists. A value of
    ''' -1 from either lookup skips the matching repost.
    ''' </summary>
    Public Shared Sub DeleteItemRaw(ByVal IDPolozka As Integer, ByVal ShowProgress As Boolean)
        Dim cmd As SqlCommand
        Try
            If ShowProgress Then UserInterface.UI.TaskShow(Nothing, Translator.LocalizedStringByKey("<LS:2930#>"), Translator.LocalizedStringByKey("<LS:2931#>"), Translator.LocalizedStringByKey("<LS:2932#>"))

            AddTriggerException(IDPolozka, TriggerExceptions.DOKLADY_Polozky)
            Dim IDDoklad As Integer = Doklady.Vydane.Polozka.IDDoklad(IDPolozka)
            Dim IDDokladSkladovy As Integer = Doklady.Vydane.Polozka.IDDokladSkladovy(IDPolozka)

            cmd = New SqlCommand("DELETE DOKLADY_Polozky WHERE ID=" & IDPolozka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            If IDDoklad <> -1 Then
                If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2930#>"), Translator.LocalizedStringByKey("<LS:2931#>"), Translator.LocalizedStringByKey("<LS:2933#>"))
                Ucto.Uctovani.PreuctovatDoklad(IDDoklad, False)
            End If

            If IDDokladSkladovy <> -1 Then
                If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2930#>"), Translator.LocalizedStringByKey("<LS:2931#>"), Translator.LocalizedStringByKey("<LS:2934#>"))
                Ucto.Uctovani.PreuctovatPrijemku(IDDokladSkladovy, False)

            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally
            If ShowProgress Then UserInterface.UI.TaskChange(Translator.LocalizedStringByKey("<LS:2925#>"), Translator.LocalizedStringByKey("<LS:2926#>"), Translator.LocalizedStringByKey("<LS:2928#>"))
            ' Removes the item's GLOBAL_TriggerException row after deletion or failure alike, so
            ' no row for this ID is left behind.
            RemoveTriggerException(IDPolozka, TriggerExceptions.DOKLADY_Polozky)
            If ShowProgress Then UserInterface.UI.TaskHide()
        End Try
    End Sub

#Region "prepocet pohybu pro jednu kartu - privatni funkce"

    ''' <summary>
    ''' Rebuilds FIFO for one card in three phases: reset, allocate each outgoing item in date order
    ''' through InsertOut, then recompute MJ_FIFO, FIFO_Cena and FIFO_Hodnota. Errors are reported
    ''' and not rethrown. It does not list items in GLOBAL_TriggerException itself; both of its
    ''' callers do that around the call.
    ''' </summary>
    Private Shared Sub PrepocetFIFOPohybu(ByVal IDKarta As Integer)
        Try
            Dim cmd As SqlCommand
            Dim IDSkladKARTA As Integer = IDKarta


            ' After this reset, the only open items (Sklad_Uzavreno=1) are receipts and negative
            ' issues, each with its full amount free to be consumed.
            cmd = New SqlCommand("DELETE SKLAD_Karty_FIFO WHERE ID_SkladKarta=" & IDSkladKARTA & " UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=-1, Sklad_Mnozstvi_Volne =0.0 WHERE ID_SkladKArta=" & IDSkladKARTA & "  UPDATE DOKLADY_Polozky SET Sklad_Uzavreno=1, Sklad_Mnozstvi_Volne = CASE WHEN isnull(Mnozstvi_Prijem,0.0)>0 THEN Mnozstvi_Prijem WHEN isnull(Mnozstvi_Vydej,0.0) < 0.0 THEN ABS(Mnozstvi_Vydej) END WHERE ID_SkladKArta=" & IDSkladKARTA & " AND (isnull(Mnozstvi_Prijem,0.0)>0.0 OR isnull(Mnozstvi_Vydej,0.0) < 0.0 ) ", Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()

            ' Outgoing items mirror the incoming ones: a negative Mnozstvi_Prijem (taken as an
            ' absolute value) or a positive Mnozstvi_Vydej. The inner join drops items without a
            ' DOKLADY_Prijemky row, and cancelled documents are skipped. Ascending Datum makes
            ' older issues consume stock first.
            cmd = New SqlCommand("SELECT DOKLADY_Polozky.ID, " &
                                 "       CASE WHEN isnull(DOKLADY_Polozky.Mnozstvi_Prijem,0.0) < 0 THEN abs(DOKLADY_Polozky.Mnozstvi_Prijem) WHEN isnull(DOKLADY_Polozky.Mnozstvi_Vydej,0.0) > 0.0 THEN Mnozstvi_Vydej END as Mnozstvi, " &
                                 "       DOKLADY_Prijemky.Datum " &
                                 "FROM   DOKLADY_Polozky " &
                                 "       JOIN " &
                                 "       DOKLADY_Prijemky " &
                                 "       ON DOKLADY_Prijemky.ID=DOKLADY_Polozky.ID_Prijemka " &
                                 "WHERE  DOKLADY_Polozky.ID_SkladKarta=" & IDSkladKARTA & " AND (isnull(DOKLADY_Polozky.Mnozstvi_Prijem,0.0)<0 OR isnull(DOKLADY_Polozky.Mnozstvi_Vydej,0.0) > 0.0 ) " &
                                 "       AND isnull(DOKLADY_Prijemky.Je_Storno,0)=0 " &
                                 "ORDER BY DOKLADY_Prijemky.Datum Asc ", Database.Connection)
            cmd.CommandTimeout = 600000
            Dim dr As SqlDataReader = cmd.ExecuteReader
            Do While dr.Read

                ' The & "" turns a NULL quantity into an empty string before Database.cSysnum
                ' converts it to a Double.
                InsertOut(IDSkladKARTA, dr("ID"), Database.cSysnum(dr("Mnozstvi") & ""), dr("Datum"))

            Loop
            Database.Close(dr, cmd)

            ' MJ_FIFO is the total free quantity left on the card. Closed and reset items
            ' contribute 0, and isnull gives 0 when the card has no items.
            cmd = New SqlCommand("UPDATE SKLAD_Karty SET MJ_FIFO = isnull((SELECT Sum(SKLAD_Mnozstvi_Volne) FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & IDSkladKARTA & "),0.0) WHERE ID=" & IDSkladKARTA & " ", Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()
            ' FIFO_Cena is the free-quantity-weighted average of Cena_MJ_Nakupni over open items,
            ' or 0 when nothing is free. Example: 4 free at 10 and 6 free at 15 give (40 + 90) /
            ' 10 = 13.
            cmd = New SqlCommand("UPDATE " & vbTab & "SKLAD_Karty SET FIFO_Cena = isnull((SELECT CASE WHEN sum(Sklad_Mnozstvi_Volne) > 0 THEN sum(Sklad_Mnozstvi_Volne * Cena_MJ_Nakupni) / sum(Sklad_Mnozstvi_Volne) ELSE 0.0 END FROM DOKLADY_Polozky WHERE ID_SkladKarta=" & IDSkladKARTA & " AND Sklad_Uzavreno=1),0.0) WHERE ID=" & IDSkladKARTA & "", Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()
            ' Uses the two values stored just before, so it must run after them. With the example
            ' above, 10 × 13 = 130.
            cmd = New SqlCommand("UPDATE " & vbTab & "SKLAD_Karty SET FIFO_Hodnota = MJ_FIFO * FIFO_Cena WHERE ID=" & IDSkladKARTA & " ", Database.Connection)
            cmd.CommandTimeout = 600000
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Allocates one outgoing quantity FIFO-style. It walks the card's open incoming items that
    ''' still have free quantity, oldest DOKLADY_Prijemky.Datum first, and takes as much as each can
    ''' give. Each piece gets one SKLAD_Karty_FIFO row and lowers that incoming item's free
    ''' quantity. If incoming stock runs out, the remainder stays unallocated. Finally, the outgoing
    ''' item's Cena_MJ_Nakupni is set to the weighted average of its allocations.
    ''' </summary>
    Private Shared Sub InsertOut(ByVal IDSkladKArta As Integer, ByVal ItemIDOut As Integer, ByVal VydejMJ As Double, ByVal Datum As Date)
        Dim cmd As New SqlCommand("SELECT     DOKLADY_Polozky.ID, " &
                                  "           DOKLADY_Polozky.ID_SkladKarta, " &
                                  "           DOKLADY_Polozky.Sklad_Mnozstvi_Volne, " &
                                  "            DOKLADY_Polozky.Cena_MJ_Nakupni, " &
                                  "           DOKLADY_Prijemky.Datum " &
                                  "FROM       DOKLADY_Polozky with (nolock) " &
                                  "           JOIN " &
                                  "           DOKLADY_Prijemky with (nolock) " &
                                  "           ON DOKLADY_Polozky.ID_Prijemka=DOKLADY_Prijemky.ID " &
                                  "WHERE      DOKLADY_Polozky.Sklad_Uzavreno=1 " &
                                  "           AND " &
                                  "           DOKLADY_Polozky.Sklad_Mnozstvi_Volne > 0 " &
                                  "           AND " &
                                  "           DOKLADY_Polozky.ID_SkladKArta=" & IDSkladKArta & " " &
                                  "           AND isnull(DOKLADY_Prijemky.Je_Storno,0)=0 " &
                                  "ORDER BY   DOKLADY_Prijemky.Datum Asc " &
                                  "", Database.Connection)

        Dim dr As SqlDataReader = cmd.ExecuteReader
        Do While dr.Read
            Dim InStartMnozstvi As Double = Database.cSysnum(dr("Sklad_Mnozstvi_Volne") & "")
            ' Example: an issue of 7 against 5 free at 10, then 4 free at 12. On the first row 5 <
            ' 7, so all 5 are taken at 10 and 2 remain. On the second row 4 >= 2, so 2 are taken
            ' at 12, the loop ends and that receipt keeps 2 free.
            If InStartMnozstvi >= VydejMJ Then
                ' Calls the six-argument overload that writes the FIFO row; this is not a
                ' recursive call.
                InsertOut(dr("ID_SkladKarta"), ItemIDOut, dr("ID"), VydejMJ, Database.cSysnum(dr("Cena_MJ_Nakupni") & ""), Datum)
                UpdateInItem(dr("ID"), VydejMJ)
                Exit Do
            Else

                InsertOut(dr("ID_SkladKarta"), ItemIDOut, dr("ID"), InStartMnozstvi, Database.cSysnum(dr("Cena_MJ_Nakupni") & ""), Datum)
                UpdateInItem(dr("ID"), InStartMnozstvi)
                ' The remaining quantity shrinks only in this branch, because the other branch
                ' ends the loop.
                VydejMJ = VydejMJ - InStartMnozstvi
            End If
        Loop
        Database.Close(cmd)
        Try

            ' Weighted average of this outgoing item's FIFO rows. With the example above, (5×10 +
            ' 2×12) / 7 = 74/7 ≈ 10.57. With no rows the sums are NULL and isnull gives 0.00.
            cmd = New SqlCommand("UPDATE DOKLADY_Polozky SET " &
                                 "       Cena_MJ_Nakupni= isnull((SELECT sum(ItemVal * Items) / sum(items) FROM (SELECT ItemVal,Items FROM SKLAD_Karty_FIFO WHERE ItemIDOut=" & ItemIDOut & ") SKLAD_Karty_FIFO),0.00) " &
                                 " WHERE ID=" & ItemIDOut, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString())
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString(), vbExclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes one allocation: which incoming item fed which outgoing item, with the unit price, the
    ''' quantity and the outgoing document's date.
    ''' </summary>
    Private Shared Sub InsertOut(ByVal IDSkladKArta As Integer, ByVal ItemIDOut As Integer, ByVal ItemIDIn As Integer, ByVal MJ As Double, ByVal ItemVal As Double, ByVal Datum As Date)
        Dim cmd As New SqlCommand("INSERT INTO    SKLAD_Karty_FIFO " &
                              "               (" &
                              "               ID_SkladKArta, " &
                              "               ItemIDIn, " &
                              "               ItemIDOut , " &
                              "               ItemVal, " &
                              "               Items, " &
                              "               DateOut " &
                              "               )" &
                              "SELECT         " & IDSkladKArta & ", " &
                              "               " & ItemIDIn & ", " &
                              "               " & ItemIDOut & ", " &
                              "               " & Database.cSQLnum(ItemVal) & ", " &
                              "               " & Database.cSQLnum(MJ) & ", " &
                              "               " & Database.cSQLDat(Datum) & " " &
                              "               ", Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)

    End Sub

    ''' <summary>
    ''' Takes the used quantity off an incoming item, then sets its status from the new balance:
    ''' still positive stays 1, and zero or less becomes 2, so InsertOut skips it afterwards. The
    ''' second statement relies on the first. Example: 5 free minus 5 used gives 0 and status 2.
    ''' </summary>
    Private Shared Sub UpdateInItem(ByVal ID As Integer, ByVal VyuziteMnozstvi As Double)
        Dim cmd As New SqlCommand("UPDATE DOKLADY_Polozky SET Sklad_Mnozstvi_Volne = Sklad_Mnozstvi_Volne - " & Database.cSQLnum(VyuziteMnozstvi) & " WHERE ID=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)

        cmd = New SqlCommand("UPDATE DOKLADY_Polozky SET SKLAD_Uzavreno= CASE WHEN Sklad_Mnozstvi_Volne > 0.0 THEN 1 ELSE 2 END WHERE ID=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)
    End Sub

#End Region

End Class
End Namespace
