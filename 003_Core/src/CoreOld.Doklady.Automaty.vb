' Picks at most one rule row from the AUTOMAT table for a product on a document and turns that
' row's action into an outgoing document item. internal_Automat_Vyhodnotit runs up to fourteen
' queries, each more general than the last, and stops at the first one that returns a row. A
' stored -1 in ID_Kontakt, Pod_ID_Doprava or Pod_ID_Stat lets a row match any value of that
' column. The matched row's ID_Akce, RS_PevnaCena and RS_Sleva go to AddItem, which picks the
' price and discount and creates the item. Every query uses the shared connection
' CurrentConnection.mdCurrent.ADO, and one recordset object is closed before each reopen.
Partial Public Class CoreOld

    ''' <summary>
    ''' The fourteen queries follow a fixed order. The first seven use rows for this exact contact
    ''' and the last seven use rows with ID_Kontakt=-1. Within each half, a row that names the real
    ''' transport and state beats a -1, and a row whose amount range contains Castka beats a row
    ''' whose amount is ignored. Changing the order of the blocks changes which rule wins.
    ''' </summary>
    Public Sub internal_Automat_Vyhodnotit(ID_Doklad As Integer, ID_Produkt As Integer, IDKontakt As Integer, ID_Doprava As Integer, ID_Stat As Integer, Castka As Double)
        Dim RsAutomat As New ADODB.Recordset
        ' The amount is written into the SQL text, so it must use a dot as the decimal separator
        ' whatever the thread culture is. With the invariant culture, 1234.5 becomes "1234.5" and
        ' not "1234,5", which would split the number in the WHERE clause.
        Dim sCastka As String = Castka.ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' The first query needs exact contact, transport and state. Both amount bounds are
        ' inclusive: Castka 500 matches a row with 0..1000 and also a row with 500..500.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                       "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                       "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                       "           Pod_CastkaOd<=" & sCastka & " AND " & _
                       "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        ' A row exists when EOF is False, and only the current (first) row is read. The SQL has no
        ' ORDER BY, so when several rows match, the database decides which one is used.
        If RsAutomat.EOF = False Then
            ' A NULL ID_Akce becomes "" through & "", and Val turns that into 0, which is then
            ' converted to the action enum. IDKontakt is always the caller's contact, even when
            ' the matched row has ID_Kontakt=-1, so customer prices in AddItem come from the
            ' document's contact.
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            ' The recordset is closed before leaving, so no open cursor stays on the shared
            ' connection.
            RsAutomat.Close()
            Exit Sub
        End If
        ' ADO does not allow Open on a recordset that is still open, so every block must close it
        ' before the next query reuses the same object.
        RsAutomat.Close()


        ' This query also accepts rows stored for any transport (-1), but still needs the exact
        ' state and an amount range containing Castka.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                       "           Pod_ID_Doprava=-1  AND " & _
                       "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                       "           Pod_CastkaOd<=" & sCastka & " AND " & _
                       "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()


        ' This query needs the exact transport and accepts rows stored for any state, with the
        ' amount range still checked.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                       "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                       "           Pod_ID_Stat=-1 AND " & _
                       "           Pod_CastkaOd<=" & sCastka & " AND " & _
                       "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This is the first query that ignores the amount. A row passes if its range overlaps
        ' -10,000,000..10,000,000, so Castka 20,000,000 can match a row with 0..100 here even
        ' though the first query rejected it.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                       "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                       "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                       "           Pod_CastkaOd<=10000000 AND " & _
                       "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This query needs the contact and the amount range, with both transport and state stored
        ' as -1.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                       "           Pod_ID_Doprava=-1 AND " & _
                       "           Pod_ID_Stat=-1 AND " & _
                       "           Pod_CastkaOd<=" & sCastka & " AND " & _
                       "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This query needs the exact transport, accepts any state (-1), and ignores the amount as
        ' in the earlier amount-free query.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                      "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                      "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                      "           Pod_ID_Stat=-1 AND " & _
                      "           Pod_CastkaOd<=10000000 AND " & _
                      "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This query accepts any transport (-1), needs the exact state, and ignores the amount. It
        ' is the last query for this contact's own rows.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                      "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=" & IDKontakt & " AND " & _
                      "           Pod_ID_Doprava=-1 AND " & _
                      "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                      "           Pod_CastkaOd<=10000000 AND " & _
                      "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()


        ' General rows with ID_Kontakt=-1 start here. Any rule written for this contact in the
        ' seven queries above wins over all of them, even over a general row that matches
        ' transport, state and amount exactly.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                   "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                   "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                   "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                   "           Pod_CastkaOd<=" & sCastka & " AND " & _
                   "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This general query accepts any transport (-1) and checks the state and the amount range.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                   "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                   "           Pod_ID_Doprava=-1  AND " & _
                   "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                   "           Pod_CastkaOd<=" & sCastka & " AND " & _
                   "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This general query needs the exact transport, accepts any state (-1), and checks the
        ' amount range.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                   "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                   "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                   "           Pod_ID_Stat=-1 AND " & _
                   "           Pod_CastkaOd<=" & sCastka & " AND " & _
                   "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This general query needs the exact transport and state and ignores the amount through
        ' the wide bounds.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                   "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                   "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
                   "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                   "           Pod_CastkaOd<=10000000 AND " & _
                   "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()
        'posledni moznost

        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
               "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
               "           Pod_ID_Doprava=-1 AND " & _
               "           Pod_ID_Stat=-1 AND " & _
               "           Pod_CastkaOd<=" & sCastka & " AND " & _
               "           Pod_CastkaDo>=" & sCastka, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        ' The query above uses a general row with both transport and state at -1 and checks only
        ' the amount range. It still comes before the two amount-free general queries that follow.
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()

        ' This general query needs the exact transport, accepts any state (-1), and ignores the
        ' amount.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
             "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
             "           Pod_ID_Doprava=" & ID_Doprava & " AND " & _
             "           Pod_ID_Stat=-1 AND " & _
             "           Pod_CastkaOd<=10000000 AND " & _
             "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        RsAutomat.Close()


        ' This general query accepts any transport (-1), needs the exact state, and ignores the
        ' amount.
        RsAutomat.Open("SELECT * from AUTOMAT WHERE " & _
                       "     ID_Produkt=" & ID_Produkt & " AND ID_Kontakt=-1 AND " & _
                       "           Pod_ID_Doprava=-1 AND " & _
                       "           Pod_ID_Stat=" & ID_Stat & " AND " & _
                       "           Pod_CastkaOd<=10000000 AND " & _
                       "           Pod_CastkaDo>=-10000000 ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAutomat.EOF = False Then
            Me.AddItem(Val(RsAutomat.Fields("ID_Akce").Value & ""), ID_Produkt, ID_Doklad, Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_PevnaCena").Value & ""), Core.NETCore.Database.cSysnum(RsAutomat.Fields("RS_Sleva").Value & ""), IDKontakt)
            RsAutomat.Close()
            Exit Sub
        End If
        ' If none of the fourteen queries returned a row, the method returns without adding any
        ' item to the document.
        RsAutomat.Close()

    End Sub

    ''' <summary>
    ''' This method creates at most one item on document IDDoklad for IDProdukt. Depending on Akce,
    ''' PevnaCena, PevnaSleva or neither is used. Each branch that creates an item calls
    ''' CreateItemOut with the same fixed arguments, and only the price and discount change.
    ''' </summary>
    Sub AddItem(ByVal Akce As CoreOld.enums_AutomatickaPolozkaAkce, ByVal IDProdukt As Integer, _
                ByVal IDDoklad As Integer, ByVal PevnaCena As Double, ByVal PevnaSleva As Double, ByVal IDKontakt As Integer)
        Dim Cena As Double, Sleva As Double
        ' An Akce value with no Case, such as 0 from a NULL ID_Akce unless it equals one of these
        ' members, falls through and nothing is created or reported.
        Select Case Akce
            ' This action adds no item on purpose.
            Case enums_AutomatickaPolozkaAkce.Nezauctovat
            Case enums_AutomatickaPolozkaAkce.Zauctovat_CenazKarty
                ' The price comes from the customer's CenaProdejni for this contact and product,
                ' and the discount is zero. PevnaCena and PevnaSleva are ignored in this case.
                Cena = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDKontakt, IDProdukt).CenaProdejni
                Sleva = 0.0#
                Core.NETCore.Doklady.Vydane.Polozka.CreateItemOut(IDDoklad, IDProdukt, -1, 1, False, Cena, Sleva)
            Case enums_AutomatickaPolozkaAkce.Zauctovat_JinaCena
                ' The rule's fixed price RS_PevnaCena is used as given, with zero discount. The
                ' customer price is not looked up.
                Cena = PevnaCena
                Sleva = 0.0#
                Core.NETCore.Doklady.Vydane.Polozka.CreateItemOut(IDDoklad, IDProdukt, -1, 1, False, Cena, Sleva)
            Case enums_AutomatickaPolozkaAkce.Zauctovat_PridatSlevu
                ' This case takes the customer's CenaPultova, not CenaProdejni, and applies the
                ' rule's RS_Sleva as the discount. PevnaCena is ignored.
                Cena = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(IDKontakt, IDProdukt).CenaPultova
                Sleva = PevnaSleva
                Core.NETCore.Doklady.Vydane.Polozka.CreateItemOut(IDDoklad, IDProdukt, -1, 1, False, Cena, Sleva)
        End Select
    End Sub

End Class
