' Manages supplier orders in the OBJEDNAVKY tables: creating headers, adding items and links to
' customer items, finalising, recalculating totals and reading or setting the closed and sent
' flags. Instance members check a user right and then pass the call to a late-bound object that
' SetNew stores in a shared field, so SetNew must run before any of them. The shared members work
' directly on the database with SQL built from their arguments. Creation follows a fixed order:
' NewID yields an ID, an UPDATE fills that row, items are added, and FinishOrder either numbers
' the order or deletes it if it has no items.
Imports Core.Login.Enums

Namespace NETCore.Objednavky.Dodavatele
''' <summary>
''' Rozhraní pro práci s objednávkami
''' </summary>
Public Class Objednavka
    Implements IxlezaInterface_Objednavky

#Region "Properties"
    ''' <summary>
    ''' Each read returns a new instance, but every instance forwards to the same shared delegate,
    ''' so holding on to one instance gains nothing.
    ''' </summary>
    Public Shared ReadOnly Property GetInterface() As Core.NETCore.Objednavky.Dodavatele.Objednavka
        Get
            Return New Core.NETCore.Objednavky.Dodavatele.Objednavka
        End Get
    End Property

    ''' <summary>
    ''' Replaces the object that Add, Delete and Open call for every instance; the calls are
    ''' late-bound, so the object only needs members with matching names and arguments.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        iInterfaceClass_ObjednavkyDodavatele = InterfaceClass
    End Sub

#End Region


#Region "Add Order"
    ''' <summary>
    ''' If the right check fails, the result is -1 and the delegate is never called; otherwise the
    ''' delegate's return value is passed through unchanged.
    ''' </summary>
    Public Function Add() As Integer Implements IxlezaInterface_Objednavky.Add
        If Core.Uzivatele.Opravneni.OveritOpravneni(385) = False Then Return -1

        Add = iInterfaceClass_ObjednavkyDodavatele.Add
    End Function

    Public Function Add(ByVal IDDodavatel As Integer) As Integer Implements IxlezaInterface_Objednavky.Add
        If Core.Uzivatele.Opravneni.OveritOpravneni(385) = False Then Return -1

        Add = iInterfaceClass_ObjednavkyDodavatele.Add(IDDodavatel)
    End Function

    Public Function Delete(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Objednavky.Delete
        If Core.Uzivatele.Opravneni.OveritOpravneni(387) = False Then Return True

        Delete = iInterfaceClass_ObjednavkyDodavatele.Delete(ID)
    End Function

    Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Objednavky.Open
        ' Without right 104 the screen is not called and False is returned.
        If Core.Uzivatele.Opravneni.OveritOpravneni(104) = False Then Return False

        Open = iInterfaceClass_ObjednavkyDodavatele.Open(ID)
    End Function

    ''' <summary>
    ''' This overload passes an empty order group, and the next overload fills in the remaining
    ''' context values.
    ''' </summary>
    Public Overloads Function Create(ByVal IDDodavatel As Integer) As Integer
        Return Me.Create(IDDodavatel, "")
    End Function

    Public Overloads Function Create(ByVal IDDodavatel As Integer, ByVal SkupinaObjednavek As String) As Integer
        ' Fills in the current connection's warehouse and cost centre and the currency of the
        ' supplier's price list; the rate is the base rate of that same currency, so the currency
        ' and the rate always match.
        Return Create(IDDodavatel, Core.CurrentConnection.mdCurrent.IDSklad, Core.CurrentConnection.mdCurrent.IDStredisko, Core.NETCore.Partneri.Partner.IDCurrencyPriceList(IDDodavatel), Core.NETCore.WorldRegions.ExchangeRates.GetExchnageRate(Core.NETCore.Partneri.Partner.IDCurrencyPriceList(IDDodavatel)).KurzZaklad, SkupinaObjednavek)
    End Function


    ''' <summary>
    ''' Writes the header with type 2, the current user, the main trading currency, and the
    ''' supplier's currency as the foreign currency. It returns the new ID, or 0 (Nothing for
    ''' Integer) after reporting an error.
    ''' </summary>
    Public Overloads Shared Function Create(ByVal IDDodavatel As Integer, ByVal IDSklad As Integer, ByVal IDStredisko As Integer, ByVal IDMena As Integer, ByVal Kurz As Double, ByVal SkupinaObjednavek As String) As Integer

        Try
            ' The UPDATE below only changes an existing row with this ID, so it relies on NewID
            ' having made that row; otherwise no row is written.
            Dim ID As Integer = NewID("OBJEDNAVKY")
            ' The order number is taken from the number series when the order is created, and
            ' FinishOrder writes a number again later. The group is passed through
            ' CorrectSQLString with a limit of 10.
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Datum=getdate() , ID_Kontakt=" & IDDodavatel & ", ID_Typ=" & 2 & ", ID_Stredisko=" & IDStredisko & ", ID_Sklad=" & IDSklad & ", Cislo_Objednavky='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Objednavka_Dodavatele) & "', ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", ID_Mena=" & Setting.SettingForMenaKurz.HlavniObchodniMena & ", ID_MenaCizi=" & IDMena & ", Skupina_Objednavek='" & Database.CorrectSQLString(SkupinaObjednavek, 10) & "' , Termin=" & cSQLDat(Now.AddDays(Partneri.Dodavatel.Dodavatel.DeliveryTermDays(IDDodavatel)).AddHours(Partneri.Dodavatel.Dodavatel.DeliveryTermDays(IDDodavatel))) & ", Kurz=" & Database.cSQLnum(Kurz) & " WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            Return ID
        Catch ex As Exception
            ' Errors are never rethrown: for the Events interface type they become a private
            ' event, and for any other type a message box shows the method and the exception.
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds an order between warehouses: contact -1, the Meziskladova flag set, and the source
    ''' cost centre looked up from the source warehouse. It returns the new ID, or 0 on error.
    ''' </summary>
    Public Overloads Shared Function CreateAnotherStore(ByVal IDSkladZdroj As Integer, ByVal IDSklad As Integer, ByVal IDStredisko As Integer, ByVal SkupinaObjednavek As String) As Integer

        Try
            Dim ID As Integer = NewID("OBJEDNAVKY")
            ' Both currencies are the default currency with rate 1, and the order is marked sent
            ' at once with today's date. The delivery term is 12 hours from now, and the order
            ' number is a single space.
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Datum=getdate() , ID_Kontakt=" & -1 & ", ID_StrediskoZdroj=" & Sklad.Sklady.IDStredisko(IDSkladZdroj) & ", ID_SkladZdroj=" & IDSkladZdroj & ", Meziskladova=1, ID_Typ=" & 2 & ", ID_Stredisko=" & IDStredisko & ", ID_Sklad=" & IDSklad & ", Cislo_Objednavky='" & " " & "', ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & ", ID_Mena=" & WorldRegions.Currency.GetDefaultCurrency.ID & ", ID_MenaCizi=" & WorldRegions.Currency.GetDefaultCurrency.ID & ", Skupina_Objednavek='" & Database.CorrectSQLString(SkupinaObjednavek, 10) & "' , Je_Odeslano=1, Datum_Odeslani=GetDate(), Termin=" & cSQLDat(Now.AddHours(12)) & ", Kurz=" & Database.cSQLnum(1) & " WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
            Return ID
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a product to an order on behalf of a customer item. If the product is not on the order
    ''' yet, an item row is created; in both cases a link row records the customer item and its
    ''' quantity.
    ''' </summary>
    Public Overloads Shared Function CreateItem(ByVal IDDodavatel As Integer, ByVal IDObjednavka As Integer, ByVal IDSkupina As Integer, ByVal IDSkladKarta As Integer, ByVal Mnozstvi As Double, ByVal IDPolozkaOdberatel As Integer) As Integer


        Try

            ' The product ID is resolved from the group and the supplier, and it is also the key
            ' used for the duplicate check below.
            Dim IDProdukt As Integer = Produkty.Produkt.GetID(IDSkupina, IDDodavatel, True)
            Dim ID As Integer = -1

            ' Looks for an item of the same product on this order, so repeated calls add links
            ' instead of duplicate items.
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT ID from OBJEDNAVKY_Polozky  with (nolock) where ID_Produkt=" & IDProdukt & " AND ID_Objednavka=" & IDObjednavka, Database.Connection)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            If dr.Read = False Then
                Database.Close(dr, cmd)

                ' The reader is already closed here, so the shared connection is free for the
                ' price lookups and the insert below.
                Dim Cena As Double = Core.NETCore.Partneri.Dodavatel.Cenik.Cena(IDSkupina, IDDodavatel)


                'Přirážka na cenu
                Dim Navyseni As Double = Core.NETCore.Partneri.Dodavatel.Dodavatel.NavyseniNakupniCenyProcenta(IDDodavatel)
                ' A positive markup is taken out of the price list price: 121 with 21 % gives 121
                ' / 1.21 = 100. A zero or negative markup leaves the price unchanged.
                If Navyseni > 0 Then
                    Cena = Cena / (1 + Navyseni / 100.0#)
                End If


                ' Supplies the supplier's own code, name and brand, which are written to the Cizi_
                ' fields below.
                Dim ObjItem As NETCore.Prevodniky.Minicross.MinicrossItem = Core.NETCore.Prevodniky.Minicross.FindItemWithExactionByGroupID(IDSkupina, IDDodavatel)


                ID = NewID("OBJEDNAVKY_Polozky")
                ' The item's own quantity stays 0, because here the quantity comes from the
                ' customer links, which RefreshOrderItemsState adds up into Mnozstvi_Zakaznici.
                cmd = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Mnozstvi=0, Mnozstvi_Dodano=0, Mnozstvi_Zruseno=0, ID_Objednavka=" & IDObjednavka & ", ID_Produkt=" & IDProdukt & ", ID_MJednotka=" & df.PRODUKTY_GetIDMernaJednotka_Zakladni(IDSkupina) & ", ID_Formular=1, ID_SkladKarta=" & IDSkladKarta & ", Cizi_Kod=@CiziKod, Cizi_Nazev=@CiziNazev, Cizi_Znacka=@CiziZnacka, Cena_MJ=" & cSQLnum(Cena) & ", Cena_Celkem=" & cSQLnum(Cena * Mnozstvi) & ", Sleva_Procenta=0.0, Sleva_Castka=0.0, Cena_MJ_PoSleve=" & cSQLnum(Cena) & ", Cena_Celkem_PoSleve=" & cSQLnum(Cena * Mnozstvi) & ", Poznamka='' where ID = " & ID, Database.Connection)
                ' Missing supplier texts are stored as empty strings instead of nulls.
                cmd.Parameters.AddWithValue("@CiziKod", If(ObjItem.CisloDodavatele, ""))
                cmd.Parameters.AddWithValue("@CiziNazev", If(ObjItem.NazevPolozkyDodavatele, ""))
                cmd.Parameters.AddWithValue("@CiziZnacka", If(ObjItem.Znacka, ""))
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
                ' CInt rounds the quantity half to even, so 2.5 links 2 and 3.5 links 4.
                CreateItemConnection(ID, IDPolozkaOdberatel, CInt(Mnozstvi))
            Else
                ' The ID is read before the reader is closed, because closing it makes its columns
                ' unreadable.
                CreateItemConnection(Val(dr("ID") & ""), IDPolozkaOdberatel, CInt(Mnozstvi))
                Database.Close(dr, cmd)
            End If

            Return ID
        Catch
            MsgBox("Položka objednávky : " & Err.Description)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds an item with its own quantity and no customer link, and does not check for duplicates,
    ''' so each call makes a new row. It returns the item ID, or -1 on error.
    ''' </summary>
    Public Overloads Shared Function CreateItem(ByVal IDDodavatel As Integer, ByVal IDObjednavka As Integer, ByVal IDSkupina As Integer, ByVal IDSkladKarta As Integer, ByVal Mnozstvi As Double) As Integer

        Try

            Dim IDProdukt As Integer = Produkty.Produkt.GetID(IDSkupina, IDDodavatel, True)
            Dim ID As Integer = NewID("OBJEDNAVKY_Polozky")
            Dim Cena As Double = Core.NETCore.Partneri.Dodavatel.Cenik.Cena(IDSkupina, IDDodavatel)
            Dim CiziKod As CoreOld.structure_CiziCislo = df.PRODUKTY_GetCiziCislo(IDSkupina, IDDodavatel)
            Dim CiziNazev As CoreOld.structure_CiziCislo = df.PRODUKTY_GetCiziCislo(IDSkupina, IDDodavatel)

            ' Totals are the list price times the quantity with no discount: price 50 and quantity
            ' 4 give 200 in both Cena_Celkem and Cena_Celkem_PoSleve.
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET ID_Objednavka=" & IDObjednavka & ", ID_Produkt=" & IDProdukt & ", ID_MJednotka=" & df.PRODUKTY_GetIDMernaJednotka_Zakladni(IDSkupina) & ", ID_Formular=1, ID_SkladKarta=" & IDSkladKarta & ", Cizi_Kod=@CiziKod, Cizi_Nazev=@CiziNazev, Mnozstvi=" & cSQLnum(Mnozstvi) & ", Mnozstvi_Dodano=0, Mnozstvi_Zruseno=0, Cena_MJ=" & cSQLnum(Cena) & ", Cena_Celkem=" & cSQLnum(Cena * Mnozstvi) & ", Sleva_Procenta=0.0, Sleva_Castka=0.0, Cena_MJ_PoSleve=" & cSQLnum(Cena) & ", Cena_Celkem_PoSleve=" & cSQLnum(Cena * Mnozstvi) & ", Poznamka='' where ID = " & ID, Database.Connection)
            cmd.Parameters.AddWithValue("@CiziKod", If(CiziKod.CiziKod, ""))
            cmd.Parameters.AddWithValue("@CiziNazev", If(CiziNazev.CiziNazev, ""))
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            Return ID
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Writes one link between a supplier order item and a customer item; several links may point
    ''' at the same item, and their quantities are summed later.
    ''' </summary>
    Private Shared Sub CreateItemConnection(ByVal IDPolozka As Integer, ByVal IDPolozkaOdberatel As Integer, ByVal Mnozstvi As Integer)

        Dim ID As Integer = NewID("OBJEDNAVKY_Polozky_Vazby")
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky_Vazby SET ID_Polozka=" & IDPolozka & ", ID_PolozkaOdberatele=" & IDPolozkaOdberatel & ", Mnozstvi=" & cSQLnum(Mnozstvi) & " WHERE ID=" & ID, Database.Connection)
        cmd.ExecuteNonQuery()
        Database.Close(cmd)

    End Sub

#End Region

    ''' <summary>
    ''' Finalises an order. With at least one item it takes a number from the series and returns
    ''' True; with none it deletes the header and returns False. Any error also returns False.
    ''' </summary>
    Public Shared Function FinishOrder(ByVal ID As Integer, ByVal GenerateGlobalEvent As Boolean) As Boolean
        Try

            Dim pocet As Integer = 0
            ' isnull turns a missing count into 0, so the delete branch is taken in that case.
            Dim cmd As New SqlClient.SqlCommand("SELECT isnull((SELECT Count(ID) FROM OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & ID & "),0) ", Database.Connection)
            pocet = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)

            If pocet > 0 Then
                cmd = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Cislo_Objednavky='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Objednavka_Dodavatele) & "' WHERE ID=" & ID, Database.Connection)
                FinishOrder = True
            Else
                cmd = New SqlClient.SqlCommand("DELETE  OBJEDNAVKY WHERE ID=" & ID & " ", Database.Connection)
                FinishOrder = False
            End If
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

            ' The state-change event is raised whether the order was numbered or deleted.
            If GenerateGlobalEvent = True Then
                EventsWatcher.UI.AddEvent(EventsWatcher.Enums.Events.SupplierOrderStateChange)
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the quantities and totals of every item on one order, then the header amounts in
    ''' both currencies. Errors are only reported, and triggers are switched back on even when a
    ''' step fails.
    ''' </summary>
    Public Shared Sub RefreshOrderItemsState(ByVal IDOrder As Integer)
        Try

            Dim UZT As SqlClient.SqlCommand
            ' Triggers on the items table are turned off for the bulk updates below; the three
            ' UPDATEs run as one batch while they are off.
            UZT = New SqlClient.SqlCommand(" ALTER TABLE OBJEDNAVKY_Polozky DISABLE TRIGGER ALL  ", Database.Connection)
            UZT.CommandTimeout = 600000
            UZT.ExecuteNonQuery()
            Database.Close(UZT)

            ' First, Mnozstvi_Zakaznici is set to the sum of the link quantities. Then
            ' Mnozstvi_Odecet is set to the summed deductions, capped at own plus customer
            ' quantity: 5 + 3 with deductions of 10 gives 8, and with 2 gives 2. Last, each total
            ' is the unit price times (own + customer − deduction), so price 50 with 5 + 3 − 2
            ' gives 300.
            UZT = New SqlClient.SqlCommand("UPDATE         OBJEDNAVKY_Polozky " & _
    "SET            Mnozstvi_Zakaznici = isnull(OBJEDNAVKY_Polozky_Vazby.Mnozstvi,0.0) " & _
    "FROM           OBJEDNAVKY_Polozky " & _
    "               LEFT JOIN                (SELECT ID_Polozka, Sum(Mnozstvi) as Mnozstvi FROM OBJEDNAVKY_Polozky_Vazby GROUP BY ID_Polozka) OBJEDNAVKY_Polozky_Vazby ON OBJEDNAVKY_Polozky.ID = OBJEDNAVKY_Polozky_Vazby.ID_Polozka " & _
    "WHERE          OBJEDNAVKY_Polozky.ID_Objednavka=" & IDOrder & " " & _
    " UPDATE         OBJEDNAVKY_Polozky " & _
    "SET            Mnozstvi_Odecet = CASE WHEN isnull((isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) +  isnull(OBJEDNAVKY_Polozky.Mnozstvi_Zakaznici,0)),0.0) < abs(isnull(OBJEDNAVKY_Polozky_Odecty.Mnozstvi,0)) THEN isnull((isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) +  isnull(OBJEDNAVKY_Polozky.Mnozstvi_Zakaznici,0)),0.0) ELSE isnull(OBJEDNAVKY_Polozky_Odecty.Mnozstvi,0.0) END " & _
    "FROM           OBJEDNAVKY_Polozky " & _
    "               LEFT JOIN                (SELECT Sum(Mnozstvi) as Mnozstvi, ID_PolozkaObjednavky FROM OBJEDNAVKY_Polozky_Odecty GROUP BY ID_PolozkaObjednavky) OBJEDNAVKY_Polozky_Odecty " & _
    "               ON OBJEDNAVKY_Polozky_Odecty.ID_PolozkaObjednavky = OBJEDNAVKY_Polozky.ID " & _
    "WHERE          OBJEDNAVKY_Polozky.ID_Objednavka=" & IDOrder & " " & _
    " UPDATE OBJEDNAVKY_Polozky " & _
    "SET        OBJEDNAVKY_Polozky.Cena_Celkem = Cena_MJ * (isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky.Mnozstvi_Zakaznici,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0)) , " & _
    "       OBJEDNAVKY_Polozky.Cena_Celkem_Cizi = Cena_MJ_Cizi * (isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky.Mnozstvi_Zakaznici,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0)), " & _
    "       OBJEDNAVKY_Polozky.Cena_Celkem_PoSleve = Cena_MJ_PoSleve * (isnull(OBJEDNAVKY_Polozky.Mnozstvi,0) + isnull(OBJEDNAVKY_Polozky.Mnozstvi_Zakaznici,0) - isnull(OBJEDNAVKY_Polozky.Mnozstvi_Odecet,0)) " & _
    "FROM   OBJEDNAVKY_Polozky " & _
    "WHERE  OBJEDNAVKY_Polozky.ID_Objednavka=" & IDOrder & " ", Database.Connection)
            UZT.CommandTimeout = 600000
            UZT.ExecuteNonQuery()
            Database.Close(UZT)

            UZT = New SqlClient.SqlCommand(" ALTER TABLE OBJEDNAVKY_Polozky ENABLE TRIGGER ALL  ", Database.Connection)
            UZT.CommandTimeout = 600000
            UZT.ExecuteNonQuery()
            Database.Close(UZT)

            Dim Kc As Double = 0.0#
            Dim MENA As Double = 0.0#
            Dim KURZPOL As Double = 1.0#

            ' A header rate of 0, or a missing rate, is treated as 1, so the home-currency amount
            ' equals the foreign amount.
            UZT = New SqlClient.SqlCommand("SELECT Kurz  FROM OBJEDNAVKY with (nolock) WHERE ID=" & IDOrder, Database.Connection)
            KURZPOL = cSysnum(UZT.ExecuteScalar & "")
            KURZPOL = IIf(KURZPOL = 0, 1, KURZPOL)
            Database.Close(UZT)
            ' The sum of the discounted totals is the foreign-currency amount, and multiplying by
            ' the rate gives the home amount: 600 at rate 25 gives 15000.
            UZT = New SqlClient.SqlCommand("SELECT SUM(isnull(Cena_Celkem_PoSleve,0)) as Castka FROM OBJEDNAVKY_Polozky GROUP BY  ID_Objednavka HAVING ID_Objednavka=" & IDOrder, Database.Connection)
            MENA = cSysnum(UZT.ExecuteScalar)
            Kc = MENA * KURZPOL
            Database.Close(UZT)

            UZT = New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Castka_Cizi=" & cSQLnum(MENA) & ", Castka=" & cSQLnum(Kc) + ", Kurz=" & cSQLnum(KURZPOL) & " WHERE  ID=" & IDOrder, Database.Connection)
            UZT.ExecuteNonQuery()
            Database.Close(UZT)

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = InterfaceTypes.Events Then EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString) Else MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
        Finally

            ' Runs on every path, so a failure in the updates cannot leave the item triggers
            ' switched off.
            Dim UZT As SqlClient.SqlCommand
            UZT = New SqlClient.SqlCommand(" ALTER TABLE OBJEDNAVKY_Polozky ENABLE TRIGGER ALL  ", Database.Connection)
            UZT.CommandTimeout = 600000
            UZT.ExecuteNonQuery()
            Database.Close(UZT)
        End Try
    End Sub

    ''' <summary>
    ''' True only when Je_Vyrizeno is 1; null, 0 or a missing order read as False. Setting the
    ''' property writes 1 or 0.
    ''' </summary>
    Public Shared Property Uzavreno(ByVal ID As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Je_Vyrizeno FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim Vysledek As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Database.Close(cmd)
            Return Vysledek
        End Get
        Set(ByVal value As Boolean)
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Je_Vyrizeno=" & IIf(value, "1", "0") & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Reads Je_Odeslano the same way Uzavreno reads its flag: only the value 1 gives True.
    ''' </summary>
    Public Shared Property Odeslano(ByVal ID As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Je_Odeslano FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            Dim Vysledek As Boolean = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Database.Close(cmd)
            Return Vysledek
        End Get
        Set(ByVal value As Boolean)
            ' The send date is stamped only when the flag changes from unsent (null or 0) to sent;
            ' setting it to sent again keeps the first date, and clearing it leaves the date as it
            ' is.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Datum_Odeslani = CASE WHEN isnull(Je_Odeslano,0)=0 AND " & IIf(value, "1", "0") & " =1 THEN GetDate() ELSE Datum_Odeslani END,  Je_Odeslano=" & IIf(value, "1", "0") & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
End Class
End Namespace
