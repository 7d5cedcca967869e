' Creates, edits and deletes customer orders held in the OBJEDNAVKY header table and the
' OBJEDNAVKY_Polozky item table. Screen actions (Add, Open, order realization) first check a user
' permission and then pass the call to the object registered through SetNew, held in a shared
' field. Create first gets an ID from Database.NewID, fills that row with an UPDATE and then
' copies the supplier, customer and recipient addresses into it. CreateItem adds the order's lines
' in the same way. The Shared properties each read or write one column by ID. The QRY_ properties
' return SQL fragments that other queries join to get the quantities waiting for dispatch.
Namespace NETCore.Objednavky.Odberatele
''' <summary>
''' Add, Open and UIShowOrderRealization carry the IxlezaInterface_Objednavky contract and need an
''' instance, such as one from GetInterface. Delete, and every Shared member, work on the database
''' directly through Database.Connection and the session data in CurrentConnection.mdCurrent.
''' </summary>
Public Class Objednavka
    Implements IxlezaInterface_Objednavky
#Region "General"
#Region "Instace přístup k modulu Objednávek"
    ''' <summary>
    ''' Instances hold no state of their own, so getting one through this property costs nothing.
    ''' Every call gives a different object, and all of them delegate to the one shared
    ''' implementation that SetNew registers.
    ''' </summary>
    Public Shared ReadOnly Property GetInterface() As Objednavka
        Get
            Return New NETCore.Objednavky.Odberatele.Objednavka
        End Get
    End Property
    ''' <summary>
    ''' Must run before Add, Open or UIShowOrderRealization is called, because those members all
    ''' call through the object stored here. A later call replaces the earlier object for every
    ''' instance.
    ''' </summary>
    Public Shared Sub SetNew(ByVal InterfaceClass As Object)
        IxlezaInterfaceClass_ObjednavkaOdberatele.iInterfaceClass_ObjednavkaOdberatele = InterfaceClass
    End Sub
#End Region


#Region "Add/Open/Close/Delete"
    ''' <summary>
    ''' Otevre interface pro novou objednavku, orientace (odberatel dodavatel) se urci podle druhu objednavky
    ''' </summary>
    ''' <returns></returns>
    Public Function Add() As Integer Implements IxlezaInterface_Objednavky.Add
        ' When permission 388 is refused, the method returns -1 and the registered implementation
        ' is never called. Callers can therefore treat -1 as "nothing opened".
        If Core.Uzivatele.Opravneni.OveritOpravneni(388) = False Then Return -1
        ' Whatever integer the registered implementation returns is passed back to the caller
        ' without change.
        Return IxlezaInterfaceClass_ObjednavkaOdberatele.iInterfaceClass_ObjednavkaOdberatele.Add()
    End Function
    ''' <summary>
    ''' Otevre interface pro vystavení nové objednavky, orientace objednatel/dodavatel se určí podle druhu objednávky
    ''' </summary>
    ''' <param name="IDPartner">naskenujete dodavatele, pokud je objednávka zadávána jako odběratelská</param>
    ''' <returns></returns>
    Public Function Add(ByVal IDPartner As Integer) As Integer Implements IxlezaInterface_Objednavky.Add
        ' This overload uses the same permission gate as the parameterless Add, and it likewise
        ' returns -1 when permission is refused.
        If Core.Uzivatele.Opravneni.OveritOpravneni(388) = False Then Return -1
        ' The partner ID goes through unchecked, so any meaning of -1 or 0 depends on the
        ' registered implementation.
        Return IxlezaInterfaceClass_ObjednavkaOdberatele.iInterfaceClass_ObjednavkaOdberatele.Add(IDPartner)
    End Function
    ''' <summary>
    ''' vymazání objednávky odběratele
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    Public Function Delete(ByVal ID As Integer) As Boolean
        ' Deleting has its own permission, 390, which is separate from the one for adding. When it
        ' is refused, the method returns False before any SQL runs.
        If Core.Uzivatele.Opravneni.OveritOpravneni(390) = False Then Return False
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Database.Connection
        cmd.CommandTimeout = 600000
        Try
            ' Rows are removed from the bottom of the hierarchy upward: first the link rows that
            ' belong to this order's items, then the items, then the header. Each row is deleted
            ' before any row it points to. The first statement finds the links by joining through
            ' the items, so it has to run while the items still exist.
            cmd.CommandText = "DELETE OBJEDNAVKY_Polozky_Vazby FROM " &
                                                "OBJEDNAVKY_Polozky " &
                                                "INNER JOIN OBJEDNAVKY_Polozky_Vazby" & vbTab &
                                                "ON OBJEDNAVKY_Polozky_Vazby.ID_PolozkaOdberatele=OBJEDNAVKY_Polozky.ID " &
                                                "WHERE OBJEDNAVKY_Polozky.ID_Objednavka=" & ID
            ' The three statements run one after another on the same command, each with its own
            ' ExecuteNonQuery call. If a later one throws, the rows already deleted by earlier
            ' ones stay deleted, and the method returns False.
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE OBJEDNAVKY_Polozky WHERE ID_Objednavka=" & ID & " "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE OBJEDNAVKY WHERE ID=" & ID
            cmd.ExecuteNonQuery()
            ' True means all three statements ran without an exception. An order ID that does not
            ' exist deletes nothing and still returns True.
            Return True
        Catch ex As Exception
            ' Under the Events interface type the error is logged as a private event; under
            ' any other type a message box is shown. Either way the exception stops here and False
            ' is returned.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else : MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return False
        Finally
            ' The command is closed in Finally, so it is closed after success and after a caught
            ' error alike.
            Database.Close(cmd)
        End Try
    End Function
    ''' <summary>
    ''' otevre dokument objednavky E.S. orientace odberatel-dodavatel je dana zaznam 
    ''' </summary>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    Public Function Open(ByVal ID As Integer) As Boolean Implements IxlezaInterface_Objednavky.Open
        ' Opening is gated by permission 105, which is separate from the permissions for adding
        ' and deleting. It returns False when the permission is refused.
        If Core.Uzivatele.Opravneni.OveritOpravneni(105) = False Then Return False
        Return IxlezaInterfaceClass_ObjednavkaOdberatele.iInterfaceClass_ObjednavkaOdberatele.Open(ID)
    End Function
    ''' <summary>
    ''' otevre whizard postup vystavení objednávky pro odběratele
    ''' </summary>
    ''' <param name="IDPArtner"></param>
    ''' <remarks></remarks>
    Public Sub UIShowOrderRealization(ByVal IDPArtner As Integer) Implements IxlezaInterface_Objednavky.UIShowOrderRealization
        ' Unlike Add and Open, this call has no permission check and passes straight to the
        ' registered implementation.
        IxlezaInterfaceClass_ObjednavkaOdberatele.iInterfaceClass_ObjednavkaOdberatele.UIShowOrderRealization(IDPArtner)
    End Sub
#End Region

#Region "Create  (Napočet  objednávky AUTOMATICKY)"
    ''' <summary>
    ''' Vlozi hlavicku v databazi objednavky
    ''' </summary>
    ''' <param name="IDKontakt"></param>
    ''' <returns></returns>
    Public Shared Function Create(ByVal IDKontakt As Integer) As Integer
        ' The contact also becomes the recipient. Transport and case are set to -1, the note is
        ' empty, and dispatch is set to Ihned. The call resolves to the six-argument Create.
        Return Create(IDKontakt, IDKontakt, -1, -1, "", NETCore.Objednavky.Enums.ExpedicniMoment.Ihned)
    End Function
    ''' <summary>
    ''' Vlozi hlavicku v databazi objednavky
    ''' </summary>
    ''' <param name="IDKontakt">odberatel</param>
    ''' <param name="IDDoprava">doprava</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Create(ByVal IDKontakt As Integer, ByVal IDDoprava As Integer) As Integer
        ' This is the only Create overload that is not Shared, so it needs an instance. It uses
        ' the same defaults as the one-argument overload, except that the transport is passed in.
        Return Create(IDKontakt, IDKontakt, IDDoprava, -1, "", NETCore.Objednavky.Enums.ExpedicniMoment.Ihned)
    End Function
    ''' <summary>
    ''' Vlozi hlavicku v databazi objednavky
    ''' </summary>
    ''' <param name="IDKontakt">odberatel</param>
    ''' <param name="IDPrijemce">adresa prijemce</param>
    ''' <param name="IDDoprava">doprava</param>
    ''' <param name="IDPripad">pripad</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Create(ByVal IDKontakt As Integer, ByVal IDPrijemce As Integer, ByVal IDDoprava As Integer, ByVal IDPripad As Integer) As Integer
        ' The note is left empty and dispatch is set to Ihned. The other values are passed through
        ' to the full overload.
        Return Create(IDKontakt, IDPrijemce, IDDoprava, IDPripad, "", NETCore.Objednavky.Enums.ExpedicniMoment.Ihned)
    End Function
    ''' <summary>
    ''' Vlozi hlavicku v databazi objednavky
    ''' </summary>
    ''' <param name="IDKontakt">odberatel</param>
    ''' <param name="IDPrijemce">adresa prijemce</param>
    ''' <param name="IDDoprava">doprava</param>
    ''' <param name="IDPripad">pripad</param>
    ''' <param name="Poznamka">poznamka</param>
    ''' <param name="Expedice">moment expedice</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Create(ByVal IDKontakt As Integer, ByVal IDPrijemce As Integer, ByVal IDDoprava As Integer, ByVal IDPripad As Integer, ByVal Poznamka As String, ByVal Expedice As Objednavky.Enums.ExpedicniMoment) As Integer
        Try
            ' The header is never inserted here. The code relies on Database.NewID producing a row
            ' with this ID, which the UPDATE below then fills.
            Dim newID As Integer = Database.NewID("OBJEDNAVKY")
            ' ID_Kontakt and ID_Objednatel both receive IDKontakt. The store, the centre and the
            ' user come from the current session. Datum and Termin both take the server time.
            ' ID_Typ is 1, the same type that the dispatch queries below filter on. The expedition
            ' enum is written as its numeric value.
            Dim cmd As New SqlClient.SqlCommand("UPDATE    " & _
                                "       OBJEDNAVKY SET " & _
                                "             ID_Typ=" & 1 & "," & _
                                "           Datum=GetDate() ," & _
                                "            Cislo_Objednavky='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Objednavka_Odberatele) & "'," & _
                                "            ID_Kontakt=" & IDKontakt & "," & _
                                "            ID_Objednatel=" & IDKontakt & "," & _
                                "            ID_Prijemce=" & IDPrijemce & "," & _
                                "            ID_Sklad=" & CurrentConnection.mdCurrent.IDSklad & "," & _
                                "            ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & "," & _
                                "            Cislo_Objednavky_Odberatele= '' ," & _
                                "            Poznamka='" & CorrectSQLString(Poznamka, 600) & "'," & _
                                "            ID_Doprava=" & IDDoprava & "," & _
                                "            Termin=GetDate()," & _
                                "            Odeslani=" & Expedice & " ," & _
                                "            Je_Vyrizeno=0 ," & _
                                "            ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & _
                                " WHERE " & _
                                "            ID=" & newID, Database.Connection)
            ' When no row has newID, ExecuteNonQuery returns 0 and the result is -1. The address
            ' imports below still run in that case. Each import catches its own errors, so a
            ' failure inside one of them never reaches Create's Catch.
            If cmd.ExecuteNonQuery > 0 Then Create = newID Else Create = -1
            ' The address imports run after the header is written. The supplier bank account uses
            ' the main business currency. Both the customer and the recipient are looked up with
            ' IDKontakt's currency, even when IDPrijemce is a different partner.
            Database.Close(cmd)
            'import adresy dodavatele
            ImportInfoDodavatel(newID, Core.Setting.SettingForMenaKurz.HlavniObchodniMena)
            'import adresu odbertele
            ImportInfoOdberatel(newID, IDKontakt, Core.NETCore.Partneri.Partner.IDCurrency(IDKontakt))
            'import adresu prijemce
            ImportInfoPrijemce(newID, IDPrijemce, Core.NETCore.Partneri.Partner.IDCurrency(IDKontakt))
        Catch ex As Exception
            ' If the exception comes before the result is assigned, the function returns 0 rather
            ' than -1; once assigned, newID is kept. Errors here always go to a message box,
            ' without the Events-interface branch used in Delete.
            MsgBox(Translator.LocalizedStringByKey("<LS:2594#>") & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Function
    ''' <summary>
    ''' Vlozi hlavicku v databazi objednavky
    ''' </summary>
    ''' <param name="IDSkladZdroj"></param>
    ''' <param name="IDSkladCil"></param>
    ''' <param name="Poznamka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CreateFromAnotherStore(ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer, ByVal Poznamka As String) As Integer
        Try
            ' The ID comes from the same Database.NewID call that Create uses, so the target row
            ' must already exist for the UPDATE to change anything.
            Dim newID As Integer = Database.NewID("OBJEDNAVKY")
            ' A transfer between stores has no partner, so the contact, orderer, recipient and
            ' transport are all -1. The order is booked in the target store and its centre. The
            ' source store and its centre go into the Zdroj columns, and Meziskladova is set to 1.
            ' No address import follows.
            Dim cmd As New SqlClient.SqlCommand("UPDATE    " & _
                                "       OBJEDNAVKY SET " & _
                                "             ID_Typ=" & 1 & "," & _
                                "           Datum=GetDate() ," & _
                                "            Cislo_Objednavky='" & CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_Objednavka_Odberatele) & "'," & _
                                "            ID_Kontakt=" & -1 & "," & _
                                "            ID_Objednatel=" & -1 & "," & _
                                "            ID_Prijemce=" & -1 & "," & _
                                "            ID_Sklad=" & IDSkladCil & "," & _
                                "            ID_Stredisko=" & NETCore.Sklad.Sklady.IDStredisko(IDSkladCil) & "," & _
                                "            Cislo_Objednavky_Odberatele= '' ," & _
                                "            Poznamka='" & CorrectSQLString(Poznamka, 600) & "'," & _
                                "            ID_Doprava=" & -1 & "," & _
                                "            Termin=GetDate()," & _
                                "            Odeslani=" & 1 & " ," & _
                                "            Je_Vyrizeno=0 ," & _
                                "            ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                                "            Meziskladova = 1," & _
                                "            ID_StrediskoZdroj=" & NETCore.Sklad.Sklady.IDStredisko(IDSkladZdroj) & "," & _
                                "            ID_SkladZdroj=" & IDSkladZdroj & _
                                " WHERE " & _
                                "            ID=" & newID, Database.Connection)
            ' When no row matches, the result is -1. When an exception occurs before this point,
            ' the function returns 0, because the Catch does not assign a result.
            If cmd.ExecuteNonQuery > 0 Then CreateFromAnotherStore = newID Else CreateFromAnotherStore = -1
            Database.Close(cmd)
        Catch ex As Exception
            ' The error only goes to a message box. The caller then receives 0, or newID if the
            ' assignment had already happened.
            MsgBox(Translator.LocalizedStringByKey("<LS:2594#>") & ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Function
#End Region

#Region "CreateItem"
    Public Shared Function CreateItem(ByVal IDObjednavka As Integer, ByVal IDProdukt As Integer, ByVal Mnozstvi As Double, ByVal Expedovat As Double, ByVal CenaMJ As Double, ByVal CenaMJPoSleve As Double, ByVal SlevaProcenta As Double) As Integer
        ' Delivered and cancelled quantities are both passed as 0. The case ID is then looked up
        ' by the nine-argument overload.
        Return CreateItem(IDObjednavka, IDProdukt, Mnozstvi, 0, 0, Expedovat, CenaMJ, CenaMJPoSleve, SlevaProcenta)
    End Function
    Public Shared Function CreateItem(ByVal IDObjednavka As Integer, ByVal IDProdukt As Integer, ByVal Mnozstvi As Double, ByVal IDPripad As Integer, ByVal Expedovat As Double, ByVal CenaMJ As Double, ByVal CenaMJPoSleve As Double, ByVal SlevaProcenta As Double) As Integer
        ' The caller supplies the case. Delivered and cancelled quantities are 0. This goes
        ' straight to the full overload, with no case lookup.
        Return CreateItem(IDObjednavka, IDProdukt, Mnozstvi, IDPripad, 0, 0, Expedovat, CenaMJ, CenaMJPoSleve, SlevaProcenta)
    End Function
    ''' <summary>
    ''' zapis polozku objednavky do databaze
    ''' </summary>
    ''' <param name="IDObjednavka">cislo objednavky</param>
    ''' <param name="IDProdukt">produkt</param>
    ''' <param name="Mnozstvi">mnozstvi</param>
    ''' <param name="Expedovat">mnozstvi k expedici</param>
    ''' <param name="CenaMJ">cena za nezakladni MJ</param>
    ''' <param name="CenaMJPoSleve">cena za nezakladni MJ po sleve</param>
    ''' <param name="SlevaProcenta">Sleva v procentech</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CreateItem(ByVal IDObjednavka As Integer, ByVal IDProdukt As Integer, ByVal Mnozstvi As Double, ByVal MnozstviDodano As Double, ByVal MnozstviZruseno As Double, ByVal Expedovat As Double, ByVal CenaMJ As Double, ByVal CenaMJPoSleve As Double, ByVal SlevaProcenta As Double) As Integer
        ' The case is taken from the case linked to the order through
        ' ObchodniPripady.UI.GetIDPripadu, using the customer-order link type. This gives every
        ' item of an order the same case as the order.
        Return CreateItem(IDObjednavka, IDProdukt, Mnozstvi, ObchodniPripady.UI.GetIDPripadu(IDObjednavka, ObchodniPripady.Enums.TypVazby.ObjednavkaOdberatele), MnozstviDodano, MnozstviZruseno, Expedovat, CenaMJ, CenaMJPoSleve, SlevaProcenta)
    End Function
    ''' <summary>
    ''' zapis polozku objednavky do databaze
    ''' </summary>
    ''' <param name="IDObjednavka">cislo objednavky</param>
    ''' <param name="IDProdukt">produkt</param>
    ''' <param name="Mnozstvi">mnozstvi</param>
    ''' <param name="MnozstviDodano">dodano</param>
    ''' <param name="MnozstviZruseno">zruseno</param>
    ''' <param name="Expedovat">mnozstvi k expedici</param>
    ''' <param name="CenaMJ">cena za nezakladni MJ</param>
    ''' <param name="CenaMJPoSleve">cena za nezakladni MJ po sleve</param>
    ''' <param name="SlevaProcenta">Sleva v procentech</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CreateItem(ByVal IDObjednavka As Integer, ByVal IDProdukt As Integer, ByVal Mnozstvi As Double, ByVal IDPripad As Integer, ByVal MnozstviDodano As Double, ByVal MnozstviZruseno As Double, ByVal Expedovat As Double, ByVal CenaMJ As Double, ByVal CenaMJPoSleve As Double, ByVal SlevaProcenta As Double) As Integer
        Try
            ' The item row follows the same NewID-then-UPDATE pattern as the header. The item's ID
            ' comes back as the result.
            Dim NewID As Integer = Database.NewID("OBJEDNAVKY_Polozky")
            ' The unit is always the base unit of the product's group, whatever unit the prices
            ' refer to. The totals are derived here. For example, quantity 4 at price 100 and
            ' discounted price 90 gives Cena_Celkem 400, Cena_Celkem_PoSleve 360 and Sleva_Castka
            ' 40. Sleva_Procenta is stored as passed and is not checked against those prices.
            Dim cmd As New SqlClient.SqlCommand("UPDATE    " & _
                                              "       OBJEDNAVKY_Polozky SET " & _
                                              "             ID_Objednavka=" & IDObjednavka & "," & _
                                              "           ID_Produkt=" & IDProdukt & "," & _
                                              "           ID_MJednotka=" & NETCore.Produkty.Skupina.MernaJednotka_Zakladni(NETCore.Produkty.Produkt.IDSkupina(IDProdukt)) & "," & _
                                              "           ID_Pripad=" & IDPripad & "," & _
                                              "           Mnozstvi=" & cSQLnum(Mnozstvi) & "," & _
                                              "           Mnozstvi_Dodano=" & cSQLnum(MnozstviDodano) & "," & _
                                              "           Mnozstvi_Zruseno=" & cSQLnum(MnozstviZruseno) & "," & _
                                              "           Mnozstvi_Expedovat=" & cSQLnum(Expedovat) & "," & _
                                              "           Cena_MJ=" & cSQLnum(CenaMJ) & "," & _
                                              "           Cena_Celkem=" & cSQLnum(CenaMJ * Mnozstvi) & "," & _
                                              "           Cena_MJ_PoSleve=" & cSQLnum(CenaMJPoSleve) & "," & _
                                              "           Cena_Celkem_PoSleve=" & cSQLnum(CenaMJPoSleve * Mnozstvi) & "," & _
                                              "           Sleva_Procenta=" & cSQLnum(SlevaProcenta) & "," & _
                                              "           Sleva_Castka=" & cSQLnum((CenaMJ * Mnozstvi) - (CenaMJPoSleve * Mnozstvi)) & "," & _
                                              "           Cizi_Kod=''" & _
                                              " WHERE ID=" & NewID, Database.Connection)
            ' The result is -1 when the UPDATE touches no row. In that case the row from NewID is
            ' left unfilled.
            If cmd.ExecuteNonQuery > 0 Then CreateItem = NewID Else CreateItem = -1
            Database.Close(cmd)
        Catch ex As Exception
            MsgBox(Translator.LocalizedStringByKey("<LS:2594#>") & ex.ToString, MsgBoxStyle.Exclamation)
            ' Unlike Create, this method returns -1 explicitly after an error, so callers see a
            ' single failure value.
            Return -1
        End Try
    End Function
#End Region

#End Region

#Region "Neobjednavat/Nerezervovat "
    ''' <summary>
    ''' zakaze objednavání zboží ( až do vyprodání)
    ''' </summary>
    ''' <param name="IDPolozka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property Neobjednavat(ByVal IDPolozka As Integer) As Boolean
        Get
            ' Val of the scalar concatenated with an empty string turns NULL, or a missing item
            ' row, into 0. That reads as False, and any non-zero stored value reads as True.
            Dim cmd As New SqlClient.SqlCommand("SELECT Neobjednavat FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Neobjednavat = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            Database.Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' True is written as 1 and False as 0. An unknown item ID updates nothing, and no
            ' error is raised.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Neobjednavat=" & IIf(value, 1, 0) & " WHERE ID=" & IDPolozka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' zakaze vyskladneni zmeni to zajistuje rezervaci zboží
    ''' </summary>
    ''' <param name="IDPolozka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property Nerezervovat(ByVal IDPolozka As Integer) As Boolean
        Get
            ' This reads the same way as Neobjednavat, so NULL, 0 and a missing row all give
            ' False.
            Dim cmd As New SqlClient.SqlCommand("SELECT Nerezervovat FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            Nerezervovat = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            Database.Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' Only 1 or 0 is ever written. No other column is touched.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Nerezervovat=" & IIf(value, 1, 0) & " WHERE ID=" & IDPolozka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
#End Region

#Region "DefaultiInfo"
    ''' <summary>
    ''' Informace co se objevi na polozce pri distribuci
    ''' </summary>
    ''' <param name="IDObjednavka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property DistirbutedInfo(ByVal IDObjednavka As Integer) As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT DistributedPartnerInfo FROM OBJEDNAVKY with (nolock) WHERE ID=" & IDObjednavka, Database.Connection)
            ' Trim plus the empty-string concatenation turns NULL, or a missing order, into an
            ' empty string. Surrounding spaces are dropped on read.
            DistirbutedInfo = Trim(cmd.ExecuteScalar & "")
            Database.Close(cmd)
        End Get
        Set(ByVal value As String)
            ' The value passes through CorrectSQLString with 150 as its second argument before it
            ' is placed between quotes.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET DistributedPartnerInfo='" & CorrectSQLString(value, 150) & "' WHERE ID=" & IDObjednavka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' typ dodaci adresy pro dodaci firmu
    ''' </summary>
    ''' <param name="IDObjednavka"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property OrderGroup(ByVal IDObjednavka As Integer) As String
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Skupina_Objednavek FROM OBJEDNAVKY with (nolock) WHERE ID=" & IDObjednavka, Database.Connection)
            ' This reads the same way as DistirbutedInfo, so NULL or a missing order gives an
            ' empty string.
            OrderGroup = Trim(cmd.ExecuteScalar & "")
            Database.Close(cmd)
        End Get
        Set(ByVal value As String)
            ' The value passes through CorrectSQLString with 10 as its second argument, which is
            ' much lower than the limit used for DistirbutedInfo.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Skupina_Objednavek='" & CorrectSQLString(value, 10) & "' WHERE ID=" & IDObjednavka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
#End Region

#Region "Vychystano"
    Public Shared Property Vychystano(ByVal IDPolozka As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Vychystano FROM OBJEDNAVKY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
            ' Any non-zero stored value reads as True. NULL, 0 and a missing item all give False.
            Vychystano = IIf(Val(cmd.ExecuteScalar & "") = 0, False, True)
            Database.Close(cmd)
        End Get
        Set(ByVal value As Boolean)
            ' This uses the same 1/0 encoding as Neobjednavat and Nerezervovat.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY_Polozky SET Vychystano=" & IIf(value, 1, 0) & " WHERE ID=" & IDPolozka, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
#End Region

#Region "ID Vazby"
    ''' <summary>
    ''' ziska id objednatele
    ''' </summary>
    ''' <param name="ID">cislo dokladu</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property IDObjednatel(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Objednatel FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            IDObjednatel = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            ' A stored 0, a NULL or a missing order all come back as -1. So -1 is the single "no
            ' orderer" value callers should test, and it matches the -1 that
            ' CreateFromAnotherStore writes.
            If IDObjednatel = 0 Then Return -1
        End Get
        Set(ByVal value As Integer)
            ' The value is written exactly as given. Writing 0 makes the getter return -1
            ' afterwards.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET ID_Objednatel=" & value & " WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' ziska id prijemce
    ''' </summary>
    ''' <param name="ID">Id objednavky</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property IDPrijemce(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Prijemce FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            IDPrijemce = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            ' This uses the same rule as IDObjednatel: 0, NULL or no row gives -1.
            If IDPrijemce = 0 Then Return -1
        End Get
        Set(ByVal value As Integer)
            ' No check is made that the recipient exists. The address copy in ImportInfoPrijemce
            ' is not refreshed by this setter.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET ID_Prijemce=" & value & " WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
    ''' <summary>
    ''' ziska id dopravy
    ''' </summary>
    ''' <param name="ID">id objednavky</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property IDDoprava(ByVal ID As Integer) As Integer
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID_Doprava FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            IDDoprava = Val(cmd.ExecuteScalar & "")
            Database.Close(cmd)
            ' This uses the same rule as IDObjednatel: 0, NULL or no row gives -1.
            If IDDoprava = 0 Then Return -1
        End Get
        Set(ByVal value As Integer)
            ' The value is written as given. Create and CreateFromAnotherStore use -1 when no
            ' transport is set.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET ID_Doprava=" & value & " WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property
#End Region

#Region "Objednavky volne k expedici"

    ''' <summary>
    ''' This structure pairs a derived-table SQL fragment with the qualified names of its columns. A
    ''' caller can put QRY in a FROM or JOIN and then refer to the IDProdukt and Mnozstvi strings,
    ''' without repeating the ExpProdukt alias.
    ''' </summary>
    Public Structure sQRY_Expedice_Produkt
        Dim QRY As String
        Dim IDProdukt As String
        Dim Mnozstvi As String
    End Structure
    ''' <summary>
    ''' vraci select pro nacteni volneho mnozstvi objednavek k expedici
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property QRY_Expedice_Produkt() As sQRY_Expedice_Produkt
        Get
            Dim Q As String = ""
            ' The centres are the session's centre UNION those listed for it in
            ' PROVOZOVNY_PripojeneStrediska. UNION removes duplicates, so if the session's centre
            ' also appears in that list, its orders are counted once. Only items of type-1 orders
            ' with Mnozstvi_Expedovat above 0 are included, summed per product. For example, items
            ' of 3, 2 and 0 for the same product give a single row of 5.
            Q = "           (SELECT  " & _
                "SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi , " & _
                "       ID_Produkt " & _
                " FROM  " & _
                "        (SELECT     Mnozstvi," & _
                " Mnozstvi_Dodano," & _
                " Mnozstvi_Zruseno ," & _
                " Mnozstvi_Expedovat," & _
                " ID_Produkt " & _
                "       FROM        OBJEDNAVKY_Polozky with(nolock)  " & _
                "                   JOIN " & _
                "                (SELECT OBJEDNAVKY.* FROM OBJEDNAVKY with (nolock) JOIN (SELECT " & CurrentConnection.mdCurrent.IDStredisko & " as ID_Stredisko_Pripojene UNION SELECT ID_Stredisko_Pripojene FROM PROVOZOVNY_PripojeneStrediska with (nolock) WHERE ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ") Strediska ON Strediska.ID_Stredisko_Pripojene=OBJEDNAVKY.ID_Stredisko) OBJEDNAVKY " & _
                "               ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                "               WHERE  " & _
                "  isnull(Mnozstvi_Expedovat,0)  > 0 AND OBJEDNAVKY.ID_Typ=" & 1 & _
                "             )DTBL group by ID_Produkt) ExpProdukt "

            ' The fragment is rebuilt on every read from the current session's centre, so it must
            ' not be cached across a change of centre.
            Return New sQRY_Expedice_Produkt With {.QRY = Q, .Mnozstvi = "ExpProdukt.Mnozstvi", .IDProdukt = "ExpProdukt.ID_Produkt"}
        End Get
    End Property
    ''' <summary>
    ''' This is the group-level counterpart of sQRY_Expedice_Produkt. IDSkupina names the column
    ''' holding the parent group's ID.
    ''' </summary>
    Public Structure sQRY_Expedice_Skupina
        Dim QRY As String
        Dim IDSkupina As String
        Dim Mnozstvi As String
    End Structure
    ''' <summary>
    ''' vraci select pro nacteni volneho mnozstvi objednavek k expedici
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property QRY_Expedice_Skupina() As sQRY_Expedice_Skupina
        Get
            Dim Q As String = ""
            ' This uses the same centre and quantity filters as QRY_Expedice_Produkt. Each item is
            ' then joined to its SKLAD_Produkty row at ID_Level 2, and the sum is taken per
            ' ID_Parent. Because the join is inner, an item whose product row is not at level 2
            ' drops out of the totals.
            Q = "           (SELECT  " & _
                "SUM(isnull(Mnozstvi_Expedovat,0)) as Mnozstvi , " & _
                "       ID_Skupina " & _
                " FROM  " & _
                "        (SELECT     Mnozstvi," & _
                " Mnozstvi_Dodano," & _
                " Mnozstvi_Zruseno ," & _
                " Mnozstvi_Expedovat," & _
                " SKLAD_Produkty.ID_Parent as ID_Skupina " & _
                "       FROM        OBJEDNAVKY_Polozky with(nolock)  " & _
                "                   JOIN " & _
                "                (SELECT OBJEDNAVKY.* FROM OBJEDNAVKY with (nolock) JOIN (SELECT " & CurrentConnection.mdCurrent.IDStredisko & " as ID_Stredisko_Pripojene UNION SELECT ID_Stredisko_Pripojene FROM PROVOZOVNY_PripojeneStrediska with (nolock) WHERE ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ") Strediska ON Strediska.ID_Stredisko_Pripojene=OBJEDNAVKY.ID_Stredisko) OBJEDNAVKY " & _
                "               ON OBJEDNAVKY_Polozky.ID_Objednavka=OBJEDNAVKY.ID " & _
                "               JOIN (SELECT * FROM SKLAD_Produkty with (nolock) WHERE ID_Level=2) SKLAD_Produkty " & _
                "               ON SKLAD_Produkty.ID=OBJEDNAVKY_Polozky.ID_Produkt  " & _
                "                             WHERE  " & _
                "  isnull(Mnozstvi_Expedovat,0)  > 0 AND OBJEDNAVKY.ID_Typ=" & 1 & _
                "             )DTBL group by ID_Skupina) ExpSkupina "
            ' The column names carry the ExpSkupina alias used at the end of the fragment, so the
            ' two must be kept in step if either is renamed.
            Return New sQRY_Expedice_Skupina With {.QRY = Q, .Mnozstvi = "ExpSkupina.Mnozstvi", .IDSkupina = "ExpSkupina.ID_Skupina"}
        End Get
    End Property

#End Region

#Region "Adresy info"
    ''' <summary>
    ''' naimportuje informace o adrese dodavatele a bankovním spojení - pokud se objednavky vyskytuje na tisku je v logice nutne nechat možnost upravit informace (z db)
    ''' po tomto kroku lze informaci upravit
    ''' </summary>
    ''' <param name="ID">id dokladu objednavky</param>
    ''' <param name="IDMena">0:CS 1:EUR default:hlavni mena</param>
    ''' <remarks></remarks>
    Public Shared Sub ImportInfoDodavatel(ByVal ID As Integer, ByVal IDMena As Integer)
        ' The copied values are written into the order's own columns, so later edits to the
        ' settings do not change orders that already exist.
        Dim cmd As SqlClient.SqlCommand
        Try
            Dim rAdrDodavatel As Setting.Structures.Adresa
            ' The supplier is this company's head-office address from the settings. It does not
            ' depend on the order or the partner.
            rAdrDodavatel = Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla
            ' Each field passes through CorrectSQLString with its own number as the second
            ' argument. The bank name and account come from the bank account chosen by IDMena.
            cmd = New SqlClient.SqlCommand("UPDATE    " & _
                                 "    OBJEDNAVKY SET " & _
                                 "       Adresa_DOD_Nazev='" & CorrectSQLString(rAdrDodavatel.Nazev, 140) & "', " & _
                                 "       Adresa_DOD_Ulice='" & CorrectSQLString(rAdrDodavatel.AdrUlice, 100) & "', " & _
                                 "       Adresa_DOD_Mesto='" & CorrectSQLString(rAdrDodavatel.AdrMesto, 140) & "', " & _
                                 "       Adresa_DOD_PSC='" & CorrectSQLString(rAdrDodavatel.AdrPSC, 10) & "', " & _
                                 "       Adresa_DOD_Okres='" & CorrectSQLString(rAdrDodavatel.AdrOkres, 50) & "', " & _
                                 "       Adresa_DOD_Kraj='" & CorrectSQLString(rAdrDodavatel.AdrKraj, 30) & "', " & _
                                 "       Adresa_DOD_Stat='" & CorrectSQLString(rAdrDodavatel.AdrStat, 50) & "', " & _
                                 "       Adresa_DOD_ICO='" & CorrectSQLString(rAdrDodavatel.ICO, 20) & "', " & _
                                 "       Adresa_DOD_DIC='" & CorrectSQLString(rAdrDodavatel.DIC, 20) & "', " & _
                                 "       Adresa_DOD_ICDPH='" & CorrectSQLString(rAdrDodavatel.DIC2, 20) & "', " & _
                                 "       DOD_Telefon='" & CorrectSQLString(rAdrDodavatel.AdrTelefon, 30) & "', " & _
                                 "       DOD_Fax='" & CorrectSQLString(rAdrDodavatel.AdrFax, 30) & "', " & _
                                 "       DOD_Mobil='" & CorrectSQLString(rAdrDodavatel.AdrMobil, 30) & "', " & _
                                 "       DOD_Email='" & CorrectSQLString(rAdrDodavatel.AdrEmail, 60) & "', " & _
                                 "       DOD_Www='" & CorrectSQLString(rAdrDodavatel.AdrWww, 50) & "', " & _
                                 "       DOD_Banka_Nazev='" & CorrectSQLString(Setting.SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).NazevBanky, 120) & "', " & _
                                 "       DOD_Banka_Ucet='" & CorrectSQLString(Setting.SettingForBankaPokladnaUhrady.BankovniUcet(IDMena).CisloUctuProTisk, 50) & "' " & _
                                 "FROM   OBJEDNAVKY " & _
                                 "WHERE      " & _
                                 "   ID=" & ID, Database.Connection)
            ' An ID with no matching order updates nothing, and no error is reported.
            cmd.ExecuteNonQuery()
            Database.Close(cmd)

        Catch ex As Exception
            ' Errors are logged as a private event under the Events interface type and shown in a
            ' message box otherwise. In both cases the error stops here, so Create goes on with
            ' the next import.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else : MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' naimportuje informace odberatele do zaznamu objednavky, fyzicky tuto zavilost lze sundat, pokud je on genereakce objednavky vudo
    ''' </summary>
    ''' <param name="ID">id dokladu objednavky</param>
    ''' <param name="IDOdberatel">id odberatele</param>
    ''' <remarks></remarks>
    Public Shared Sub ImportInfoOdberatel(ByVal ID As Integer, ByVal IDOdberatel As Integer, ByVal IDMena As Integer)
        ' The customer snapshot is filled from the partner record in the same way as the supplier
        ' snapshot. The currency is passed to PartnerInfo together with the partner ID.
        Dim cmd As SqlClient.SqlCommand
        Try
            Dim rAdresaOdberatele As Partneri.Partner.PartnerData
            ' If PartnerInfo throws, the order's ODB columns stay as they were, because the UPDATE
            ' is never built.
            rAdresaOdberatele = Partneri.Partner.PartnerInfo(IDOdberatel, IDMena)
            ' These are the customer's address, identifiers, contacts and bank account, copied
            ' into the ODB columns. Each value passes through CorrectSQLString with the number
            ' shown for its field.
            cmd = New SqlClient.SqlCommand("UPDATE " & _
                            "    OBJEDNAVKY SET " & _
                            "       Adresa_ODB_Nazev='" & CorrectSQLString(rAdresaOdberatele.NazevFirmy, 120) & "', " & _
                            "       Adresa_ODB_Ulice='" & CorrectSQLString(rAdresaOdberatele.Adresa_Ulice, 100) & "', " & _
                            "       Adresa_ODB_Mesto='" & CorrectSQLString(rAdresaOdberatele.Adresa_Mesto, 140) & "', " & _
                            "       Adresa_ODB_PSC='" & CorrectSQLString(rAdresaOdberatele.Adesa_PSC, 10) & "', " & _
                            "       Adresa_ODB_Okres='" & CorrectSQLString(rAdresaOdberatele.Adresa_Okres, 50) & "', " & _
                            "       Adresa_ODB_Kraj='" & CorrectSQLString(rAdresaOdberatele.Adresa_Kraj, 30) & "', " & _
                            "       Adresa_ODB_Stat='" & CorrectSQLString(rAdresaOdberatele.Adresa_Stat, 50) & "', " & _
                            "       Adresa_ODB_ICO='" & CorrectSQLString(rAdresaOdberatele.nums_ICO, 20) & "', " & _
                            "       Adresa_ODB_DIC='" & CorrectSQLString(rAdresaOdberatele.nums_DIC, 20) & "', " & _
                            "       Adresa_ODB_ICDPH='" & CorrectSQLString(rAdresaOdberatele.nums_DIC2, 20) & "', " & _
                            "       ODB_Telefon='" & CorrectSQLString(rAdresaOdberatele.kontakt_Telefon, 30) & "', " & _
                            "       ODB_Fax='" & CorrectSQLString(rAdresaOdberatele.kontakt_Fax, 30) & "', " & _
                            "       ODB_Mobil='" & CorrectSQLString(rAdresaOdberatele.kontakt_Mobil, 30) & "', " & _
                            "       ODB_Email='" & CorrectSQLString(rAdresaOdberatele.kontakt_Email, 60) & "', " & _
                            "       ODB_Www='" & CorrectSQLString(rAdresaOdberatele.kontakt_Www, 50) & "', " & _
                            "       ODB_Banka_Nazev='" & CorrectSQLString(rAdresaOdberatele.BankovniUcet.NazevBanky, 120) & "', " & _
                            "       ODB_Banka_Ucet='" & CorrectSQLString(rAdresaOdberatele.BankovniUcet.Ucet_Kompletni, 50) & "' " & _
                            "FROM       OBJEDNAVKY " & _
                            "WHERE      " & _
                            "           ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            ' This handles errors the same way as ImportInfoDodavatel: the error is reported and
            ' stops here, and nothing is returned to the caller.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else : MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' naimportuje informace o prijemci zbozi. Tato zavislos je v pripade zmeny pricipu staricky, a to u systemu, ktere neumi v jedne objednavce pracovat z vice skladÛ
    ''' </summary>
    ''' <param name="ID">id dokladu objednavky</param>
    ''' <param name="IDPrijemce">id prijemce</param>
    ''' <remarks></remarks>
    Public Shared Sub ImportInfoPrijemce(ByVal ID As Integer, ByVal IDPrijemce As Integer, ByVal IDMena As Integer)
        ' The recipient's data goes into the PRJ columns, using the same steps as
        ' ImportInfoOdberatel. The error handling below matches as well.
        Dim cmd As SqlClient.SqlCommand
        Try
            Dim rAdresaPrijemce As Partneri.Partner.PartnerData
            ' Create passes the ordering contact's currency here, not the recipient's own.
            rAdresaPrijemce = Partneri.Partner.PartnerInfo(IDPrijemce, IDMena)

            ' The PRJ field list covers the address, ICO and DIC, the contacts and the bank
            ' account.
            cmd = New SqlClient.SqlCommand("UPDATE      " & _
                            "  OBJEDNAVKY SET " & _
                            "       Adresa_PRJ_Nazev='" & CorrectSQLString(rAdresaPrijemce.NazevFirmy, 120) & "', " & _
                            "       Adresa_PRJ_Ulice='" & CorrectSQLString(rAdresaPrijemce.Adresa_Ulice, 100) & "', " & _
                            "       Adresa_PRJ_Mesto='" & CorrectSQLString(rAdresaPrijemce.Adresa_Mesto, 140) & "', " & _
                            "       Adresa_PRJ_PSC='" & CorrectSQLString(rAdresaPrijemce.Adesa_PSC, 10) & "', " & _
                            "       Adresa_PRJ_Okres='" & CorrectSQLString(rAdresaPrijemce.Adresa_Okres, 50) & "', " & _
                            "       Adresa_PRJ_Kraj='" & CorrectSQLString(rAdresaPrijemce.Adresa_Kraj, 30) & "', " & _
                            "       Adresa_PRJ_Stat='" & CorrectSQLString(rAdresaPrijemce.Adresa_Stat, 50) & "', " & _
                            "       Adresa_PRJ_ICO='" & CorrectSQLString(rAdresaPrijemce.nums_ICO, 20) & "', " & _
                            "       Adresa_PRJ_DIC='" & CorrectSQLString(rAdresaPrijemce.nums_DIC, 20) & "', " & _
                            "       PRJ_Telefon='" & CorrectSQLString(rAdresaPrijemce.kontakt_Telefon, 30) & "', " & _
                            "       PRJ_Fax='" & CorrectSQLString(rAdresaPrijemce.kontakt_Fax, 30) & "', " & _
                            "       PRJ_Mobil='" & CorrectSQLString(rAdresaPrijemce.kontakt_Mobil, 30) & "', " & _
                            "       PRJ_Email='" & CorrectSQLString(rAdresaPrijemce.kontakt_Email, 60) & "', " & _
                            "       PRJ_Www='" & CorrectSQLString(rAdresaPrijemce.kontakt_Www, 50) & "', " & _
                            "       PRJ_Banka_Nazev='" & CorrectSQLString(rAdresaPrijemce.BankovniUcet.NazevBanky, 120) & "', " & _
                            "       PRJ_Banka_Ucet='" & CorrectSQLString(rAdresaPrijemce.BankovniUcet.Ucet_Kompletni, 50) & "' " & _
                            "FROM       OBJEDNAVKY " & _
                            "WHERE      " & _
                            "           ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else : MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

#End Region

#Region "Tisknuto"

    ''' <summary>
    ''' pokud je dokument vytisknut, je nutne to indikovat pro vstupni kontrolu
    ''' </summary>
    ''' <param name="ID">id dokladu objednavky</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property Tisknuto(ByVal ID As Integer) As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Printed FROM OBJEDNAVKY with (nolock) WHERE ID=" & ID, Database.Connection)
            ' Only a stored value of exactly 1 reads as True. Unlike the other flags in this
            ' class, a value such as 2 reads as False.
            Tisknuto = IIf(Val(cmd.ExecuteScalar & "") = 1, True, False)
            Database.Close(cmd)

        End Get
        Set(ByVal value As Boolean)
            ' True is written as 1, so after the setter runs the getter's test for exactly 1
            ' holds.
            Dim cmd As New SqlClient.SqlCommand("UPDATE OBJEDNAVKY SET Printed=" & IIf(value, 1, 0) & "  WHERE ID=" & ID, Database.Connection)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Set
    End Property

#End Region

End Class
End Namespace
