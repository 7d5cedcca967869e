Imports Core.NETCore.Formating
Imports Core.NETCore.UserInterface
Imports Core.NETCore.Ceny.Prodejni.Enums
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums

Namespace NETCore.Ceny.Prodejni


''' <summary>
''' Shared pricing routines over SKLAD_Produkty_Ceny. A row is keyed by product, price level and
''' area. ID_Hladina 0 holds the counter price and margin. Every level in GLOBAL_CenoveHladiny with
''' ID above 0 holds a sale price derived from the counter price by a discount. Every lookup
''' compares isnull(ID_Area,-1), so area -1 also matches rows whose ID_Area is NULL. Errors are
''' shown as a MsgBox, or posted as a UI event for the Events interface, and are not passed to the
''' caller. The one exception is NavrhnoutProdejniCenikSkupin under Events.
''' </summary>
Public Class Produktove

    ''' <summary>
    ''' Counter price of a product in an area. A missing row or NULL reaches cSysnum as an empty
    ''' string.
    ''' </summary>
    Public Shared Property PultovaCena(ByVal IDProdukt As Integer, ByVal IDArea As Integer) As Double
        Get
            ' The getter has no Try block, so a failed query reaches the caller, while the setter
            ' below reports its own errors. ExecuteScalar yields the first column of the first
            ' row, so if several level 0 rows match, only one of them is read.
            Dim CMD As New SqlClient.SqlCommand("SELECT Cena_Prodejni FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=0 AND ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
            PultovaCena = Database.cSysnum(CStr(CMD.ExecuteScalar & ""))
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Double)
            ' Setting the counter price clears both discount fields of the level 0 row and then
            ' recomputes every level price from it. Each level keeps its discount percentage. The
            ' stored margin is not touched here; PrepocitatPultovouCenuSkupiny brings margin and
            ' price back in line.
            Dim CMD As New SqlClient.SqlCommand
            ' Errors anywhere in the two writes or in PrepocitatCeny land in the Catch below, and
            ' Finally closes CMD on every path.
            Try

                ' First attempt: update the existing level 0 row in place, which keeps its ID and
                ' its margin columns. ExecuteNonQuery returns the number of rows changed, and that
                ' count picks the path below.
                CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=0," & _
                "                    Cena_Prodejni=" & cSQLnum(Value) & "," & _
                "                    Rabat_Castka=0," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID_Hladina=0 AND" & _
                "                    ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
                ' No level 0 row matched. The values, together with product, area and level 0, are
                ' written to the row whose ID NewID returns for this table.
                If CMD.ExecuteNonQuery = 0 Then
                    ' The first command is closed before CMD is pointed at a new command for the
                    ' fallback write.
                    Database.Close(CMD)
                    ' NewID is evaluated while this text is built, so the ID is fixed before the
                    ' UPDATE runs. This statement also sets ID_Produkt, ID_Area and ID_Hladina,
                    ' because the row is located by ID alone and has to end up keyed the way the
                    ' getters look for it.
                    CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=0," & _
                "                    Cena_Prodejni=" & cSQLnum(Value) & "," & _
                "                    Rabat_Castka=0," & _
                "                    ID_Produkt=" & IDProdukt & "," & _
                "                    ID_Area=" & IDArea & "," & _
                "                    ID_Hladina=0," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID=" & NewID("SKLAD_Produkty_Ceny"), Connection)
                    ' The row count of this write is not checked; the setter goes on to
                    ' PrepocitatCeny either way.
                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                End If
                Database.Close(CMD)

                ' Must run after the level 0 row is written, because PrepocitatCeny reads the
                ' counter price back from the table.
                PrepocitatCeny(IDProdukt, IDArea)
            Catch ex As Exception
                ' The message names the failing member through reflection and carries the whole
                ' exception text, stack trace included.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' Finally also runs after an error, so CMD is closed whether the update, NewID or
                ' PrepocitatCeny failed.
                Database.Close(CMD)

            End Try
        End Set
    End Property


    ''' <summary>
    ''' Margin percentage stored on the level 0 row.
    ''' </summary>
    Public Shared Property PultovaMarze(ByVal IDProdukt As Integer, ByVal IDArea As Integer) As Double
        Get
            ' Same lookup as the counter price getter, on Marze_Procenta of the same level 0 row.
            ' There is no Try here either, so errors reach the caller.
            Dim CMD As New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=0 AND ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
            PultovaMarze = Database.cSysnum(CStr(CMD.ExecuteScalar & ""))
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Double)
            ' The setter writes only the margin and clears the discount fields. The counter price
            ' is left as it is, so PrepocitatCeny below recomputes the level prices from the
            ' unchanged counter price.
            Dim CMD As SqlClient.SqlCommand
            Try
                ' First attempt updates the margin in place on the existing level 0 row.
                ' Cena_Prodejni is not in the SET list and keeps its value.
                CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=0," & _
                "                    Marze_Procenta=" & cSQLnum(Value) & "," & _
                "                    Rabat_Castka=0," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID_Hladina=0 AND" & _
                "                    ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
                ' No level 0 row matched. The margin and the key columns go to the row whose ID
                ' NewID returns for this table.
                If CMD.ExecuteNonQuery = 0 Then
                    ' The first command is closed before the fallback command replaces it.
                    Database.Close(CMD)
                    ' Cena_Prodejni is not written here, so when the row comes from NewID,
                    ' PrepocitatCeny reads whatever counter price that row already holds.
                    CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=0," & _
                "                    Marze_Procenta=" & cSQLnum(Value) & "," & _
                "                    Rabat_Castka=0," & _
                "                    ID_Produkt=" & IDProdukt & "," & _
                "                    ID_Area=" & IDArea & "," & _
                "                    ID_Hladina=0," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID=" & NewID("SKLAD_Produkty_Ceny"), Connection)
                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                End If
                ' This setter has no Finally; CMD is closed here only when the writes succeed.
                Database.Close(CMD)

                ' PrepocitatCeny reports its own errors, so a failure there does not reach the
                ' Catch below.
                PrepocitatCeny(IDProdukt, IDArea)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Price_MarzeLocked flag of a card in SKLAD_Produkty. Any non-zero value reads as True; a
    ''' missing card or NULL reads as False. When it is set, the counter-price routines keep the
    ''' margin already on the level 0 row instead of taking it from the hierarchy.
    ''' </summary>
    Public Shared Property ZamekMOCMarze(ByVal IDProdukt As Integer) As Boolean
        Get
            ' The flag is read from the card row in SKLAD_Produkty, not from the price table, so
            ' the lock is per card and applies to every area.
            Dim CMD As New SqlClient.SqlCommand("SELECT Price_MarzeLocked FROM SKLAD_Produkty with (nolock) WHERE ID=" & IDProdukt & " ", Connection)
            ZamekMOCMarze = IIf(Val(CMD.ExecuteScalar & "") = 0, False, True)
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Boolean)
            Dim CMD As SqlClient.SqlCommand
            Try
                ' True writes 1 and False writes 0, so after this setter the stored flag is 0 or
                ' 1, which matches the Price_MarzeLocked=1 filters of the bulk routines.
                CMD = New SqlClient.SqlCommand("UPDATE " & _
                "        SKLAD_Produkty " & _
                "SET" & _
                "                Price_MarzeLocked= " & IIf(Value, 1, 0) & " " & _
                "WHERE          ID=" & IDProdukt & " ", Connection)
                ' An ID with no card changes no row and raises no error. Changing the flag
                ' recalculates nothing; it takes effect when PrepocitatPultovouCenuSkupiny or a
                ' counter-price proposal next reads it.
                CMD.ExecuteNonQuery()
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Set
    End Property


    ''' <summary>
    ''' Sale price of one price level. The setter stores the price and derives discount amount and
    ''' percentage from the counter price.
    ''' </summary>
    Public Shared Property ProdejniCena(ByVal IDProdukt As Integer, ByVal IDHladina As Integer, ByVal IDArea As Integer) As Double
        Get
            ' Same lookup as the counter price, with the level taken from IDHladina; passing 0
            ' reads the counter price itself.
            Dim CMD As New SqlClient.SqlCommand("SELECT Cena_Prodejni FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " AND ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
            ProdejniCena = Database.cSysnum(CStr(CMD.ExecuteScalar & ""))
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Double)
            Dim CMD As SqlClient.SqlCommand

            Try
                Dim Pult As Double
                Pult = 0
                ' For level 0 the new price is also the base, so its discount comes out as 0. For
                ' other levels the base is the current counter price.
                If IDHladina = 0 Then Pult = Value Else Pult = PultovaCena(IDProdukt, IDArea)

                ' Without a counter price no discount can be derived, since the percentage divides
                ' by it. Nothing is written and an existing row stays as it was.
                If Pult = 0 Then Exit Property

                ' The old row for this product, level and area is removed before the new values
                ' are written, so the write never leaves the old row beside the new one.
                CMD = New SqlClient.SqlCommand("DELETE " & _
                "            SKLAD_Produkty_Ceny " & _
                "WHERE              ID_Hladina=" & IDHladina & " AND" & _
                "                    ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
                ' The DELETE runs as its own command before the new values are written, so if the
                ' write below fails, this level is left without a row.
                CMD.ExecuteNonQuery()
                ' Example: counter price 200, new price 150 gives Rabat_Castka 50 and
                ' Rabat_Procenta 100 / 200 * 50 = 25. A price above the counter price gives a
                ' negative discount.
                CMD.CommandText = "UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=" & cSQLnum(100 / Pult * (Pult - Value)) & "," & _
                "                    Cena_Prodejni=" & cSQLnum(Value) & "," & _
                "                    Rabat_Castka=" & cSQLnum(Pult - Value) & "," & _
                "                    ID_Produkt=" & IDProdukt & "," & _
                "                    ID_Area=" & IDArea & "," & _
                "                    ID_Hladina=" & IDHladina & "," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID=" & NewID("SKLAD_Produkty_Ceny")
                ' The same command object is reused with new text. NewID is called while the text
                ' is built, which is after the DELETE has already run.
                CMD.ExecuteNonQuery()
                ' Exit Property above leaves before CMD is created, so on that path there is
                ' nothing to close.
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Set
    End Property


    ''' <summary>
    ''' Discount percentage of one price level.
    ''' </summary>
    Public Shared Property ProdejniCena_RabatProcenta(ByVal IDProdukt As Integer, ByVal IDHladina As Integer, ByVal IDArea As Integer) As Double
        Get
            ' With IDHladina 0 this reads the level 0 row, whose discount fields the counter price
            ' and margin setters set to 0.
            Dim CMD As New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " AND ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
            ProdejniCena_RabatProcenta = Database.cSysnum(CStr(CMD.ExecuteScalar & ""))
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Double)
            Dim CMD As SqlClient.SqlCommand
            Try
                Dim Pult As Double
                ' The price and amount follow from the current counter price. Example: counter 200
                ' at 25 % gives amount 50 and price 150. This setter does not call PrepocitatCeny.
                Pult = PultovaCena(IDProdukt, IDArea)
                ' There is no zero guard here, unlike the amount setter, since nothing divides by
                ' the counter price. With a counter price of 0 the row is written with the given
                ' percentage, price 0 and amount 0: for 25 %, 0 - (0 / 100 * 25) = 0.
                CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=" & cSQLnum(Value) & "," & _
                "                    Cena_Prodejni=" & cSQLnum(Pult - (Pult / 100 * Value)) & "," & _
                "                    Rabat_Castka=" & cSQLnum(Pult / 100 * Value) & "," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID_Hladina=" & IDHladina & " AND" & _
                "                    ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
                ' No row for this level yet. Values and key columns go to the row whose ID NewID
                ' returns for this table.
                If CMD.ExecuteNonQuery = 0 Then
                    ' The first command is closed before the fallback command replaces it.
                    Database.Close(CMD)
                    ' The fallback writes the same three values plus the key columns, so a row
                    ' created here is found by the getters afterwards.
                    CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=" & cSQLnum(Value) & "," & _
                "                    Cena_Prodejni=" & cSQLnum(Pult - (Pult / 100 * Value)) & "," & _
                "                    Rabat_Castka=" & cSQLnum(Pult / 100 * Value) & "," & _
                "                    ID_Produkt=" & IDProdukt & "," & _
                "                    ID_Area=" & IDArea & "," & _
                "                    ID_Hladina=" & IDHladina & "," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID=" & NewID("SKLAD_Produkty_Ceny"), Connection)
                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                End If
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Discount amount of one price level.
    ''' </summary>
    Public Shared Property ProdejniCena_RabatCastka(ByVal IDProdukt As Integer, ByVal IDHladina As Integer, ByVal IDArea As Integer) As Double
        Get
            ' Same lookup as the other level getters, on Rabat_Castka.
            Dim CMD As New SqlClient.SqlCommand("SELECT Rabat_Castka FROM SKLAD_Produkty_Ceny with (nolock) WHERE ID_Hladina=" & IDHladina & " AND ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
            ProdejniCena_RabatCastka = Database.cSysnum(CStr(CMD.ExecuteScalar & ""))
            Database.Close(CMD)
        End Get
        Set(ByVal Value As Double)
            Dim CMD As SqlClient.SqlCommand
            Try
                Dim Pult As Double
                ' Example: counter 200 with amount 50 gives 100 / 200 * 50 = 25 % and price 150.
                Pult = PultovaCena(IDProdukt, IDArea)
                ' The percentage divides by the counter price, so nothing is written without one.
                If Pult = 0 Then Exit Property

                ' First attempt updates the level row in place, with percentage and price both
                ' derived from Value and the counter price. An amount above the counter price
                ' gives a negative price: counter 200 with amount 250 gives price -50 and 125 %.
                CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=" & cSQLnum(100 / Pult * Value) & "," & _
                "                    Cena_Prodejni=" & cSQLnum(Pult - Value) & "," & _
                "                    Rabat_Castka=" & cSQLnum(Value) & "," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID_Hladina=" & IDHladina & " AND" & _
                "                    ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea, Connection)
                ' No row for this level yet. Values and key columns go to the row whose ID NewID
                ' returns for this table.
                If CMD.ExecuteNonQuery = 0 Then
                    ' The first command is closed before the fallback command replaces it.
                    Database.Close(CMD)
                    ' The fallback writes the same values plus the key columns of this product,
                    ' level and area.
                    CMD = New SqlClient.SqlCommand("UPDATE " & _
                "            SKLAD_Produkty_Ceny " & _
                "SET" & _
                "                Rabat_Procenta=" & cSQLnum(100 / Pult * Value) & "," & _
                "                    Cena_Prodejni=" & cSQLnum(Pult - Value) & "," & _
                "                    Rabat_Castka=" & cSQLnum(Value) & "," & _
                "                    ID_Produkt=" & IDProdukt & "," & _
                "                    ID_Area=" & IDArea & "," & _
                "                    ID_Hladina=" & IDHladina & "," & _
                "                    Zmena_Datum=GetDate()," & _
                "                    Zmena_IDUzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                "                    Zmena_Zpusob=1 " & _
                "WHERE              ID=" & NewID("SKLAD_Produkty_Ceny"), Connection)
                    CMD.ExecuteNonQuery()
                    Database.Close(CMD)
                End If
                Database.Close(CMD)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Re-derives amount and price of every price level from the current counter price, keeping
    ''' each level's discount percentage. Example: counter now 300 at 25 % gives amount 75 and price
    ''' 225.
    ''' </summary>
    Private Shared Sub PrepocitatCeny(ByVal IDPodprodukt As Integer, ByVal IDArea As Integer)
        Try
            ' The levels come from GLOBAL_CenoveHladiny, not from the product's existing rows, so
            ' a level with no row yet is read through the getter and then written, which creates
            ' its row. The reader stays open for the whole loop while the getters and setters run
            ' their own commands.
            Dim CMD As New SqlClient.SqlCommand("SELECT ID FROM GLOBAL_CenoveHladiny with (nolock) WHERE ID>0 ", Database.Connection)
            Dim RS As SqlClient.SqlDataReader = CMD.ExecuteReader
            Do While RS.Read
                Dim Pult, ProdRabat, ProdCastka, Prod As Double
                ' Read inside the loop, so every level uses the counter price already written by
                ' the caller.
                Pult = PultovaCena(IDPodprodukt, IDArea)
                ' The stored percentage is the one value kept from each level; amount and price
                ' are derived from it and the counter price.
                ProdRabat = ProdejniCena_RabatProcenta(IDPodprodukt, Val(RS("ID") & ""), IDArea)
                Prod = Pult - (Pult / 100 * ProdRabat)
                ProdCastka = Pult - Prod
                ' Written first through the amount setter, which updates the row in place or
                ' creates it through NewID. With a counter price of 0 that setter writes nothing.
                ProdejniCena_RabatCastka(IDPodprodukt, Val(RS("ID") & ""), IDArea) = ProdCastka
                ' The ProdejniCena setter replaces the row and derives the percentage again from
                ' price and counter price, which gives back ProdRabat. It writes nothing while the
                ' counter price is 0.
                ProdejniCena(IDPodprodukt, Val(RS("ID") & ""), IDArea) = Prod
            Loop
            ' Reached only when the loop finishes. After an error the Catch reports it and the
            ' remaining levels are skipped.
            Database.Close(RS, CMD)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Proposes the level prices of one product from the base discounts found by GetZakladniRabat,
    ''' replacing the discount each level had. Levels are skipped while the counter price is 0 or
    ''' less, and their rows stay as they are. Example: counter 120 at 10 % gives price 108 and
    ''' amount 12.
    ''' </summary>
    Public Shared Sub NavrhnoutCenyProduktu(ByVal IDPodprodukt As Integer, ByVal IDArea As Integer)
        Try
            ' Same level list as PrepocitatCeny. Only levels with ID above 0 get proposals, so the
            ' level 0 row is never touched here.
            Dim CMD As New SqlClient.SqlCommand("SELECT ID FROM GLOBAL_CenoveHladiny with (nolock) WHERE ID>0 ", Database.Connection)
            Dim RS As SqlClient.SqlDataReader = CMD.ExecuteReader
            Do While RS.Read
                ' Re-read for each level. The writes below touch only levels above 0, so the value
                ' is the same on every pass.
                Dim Pult As Double = PultovaCena(IDPodprodukt, IDArea)
                If Pult > 0 Then
                    Dim ProdRabat, ProdCastka, Prod As Double
                    ' The per-product overload returns 0 for level 0 and otherwise the first
                    ' discount row found along the hierarchy.
                    ProdRabat = GetZakladniRabat(IDPodprodukt, Val(RS("ID") & ""), IDArea)
                    Prod = Pult - (Pult / 100 * ProdRabat)
                    ProdCastka = Pult - Prod
                    ' The three setters run in this order. The percentage and amount setters may
                    ' create the row through NewID, and the final ProdejniCena call deletes it and
                    ' writes it afresh, so the stored row is what that last call writes. Example:
                    ' counter 80 at 15 % gives Prod 68 and amount 12, and ProdejniCena stores 100
                    ' / 80 * 12 = 15 %.
                    ProdejniCena_RabatProcenta(IDPodprodukt, Val(RS("ID") & ""), IDArea) = ProdRabat
                    ProdejniCena_RabatCastka(IDPodprodukt, Val(RS("ID") & ""), IDArea) = ProdCastka
                    ProdejniCena(IDPodprodukt, Val(RS("ID") & ""), IDArea) = Prod
                End If
            Loop
            ' Reached only when every level was processed without error.
            Database.Close(RS, CMD)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same as NavrhnoutCenyProduktu for a product group. The same level loop and setters are used,
    ''' with the group ID as the product key.
    ''' </summary>
    Public Shared Sub NavrhnoutCenySkupiny(ByVal IDSkupina As Integer, ByVal IDArea As Integer)
        ' Created before the Try so that Finally can close it after success or error.
        Dim WCMD As New SqlClient.SqlCommand
        Dim RS As SqlClient.SqlDataReader
        Try
            ' Same level list as the product version.
            WCMD.CommandText = "SELECT ID FROM GLOBAL_CenoveHladiny with (nolock) WHERE ID>0 "
            WCMD.Connection = Database.Connection
            RS = WCMD.ExecuteReader
            Do While RS.Read
                ' The group ID is passed where the setters expect a product ID, so the group's own
                ' rows in SKLAD_Produkty_Ceny are read and written.
                Dim Pult As Double = PultovaCena(IDSkupina, IDArea)
                If Pult > 0 Then
                    ' With a counter price above 0, this first rewrites the level row with price
                    ' 0, which is a 100 % discount. The three setters below then overwrite it with
                    ' the proposed discount, amount and price.
                    ProdejniCena(IDSkupina, Val(RS("ID") & ""), IDArea) = 0
                    Dim ProdRabat, ProdCastka, Prod As Double
                    ' The group ID goes into the per-product overload, which looks up
                    ' Produkty.Produkt.IDSkupina and IDDodavatel for it.
                    ProdRabat = GetZakladniRabat(IDSkupina, Val(RS("ID") & ""), IDArea)
                    Prod = Pult - (Pult / 100 * ProdRabat)
                    ProdCastka = Pult - Prod
                    ProdejniCena_RabatProcenta(IDSkupina, Val(RS("ID") & ""), IDArea) = ProdRabat
                    ProdejniCena_RabatCastka(IDSkupina, Val(RS("ID") & ""), IDArea) = ProdCastka
                    ' As in NavrhnoutCenyProduktu, this last write replaces the row, so its values
                    ' are the ones that remain.
                    ProdejniCena(IDSkupina, Val(RS("ID") & ""), IDArea) = Prod
                End If
            Loop
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Finally closes the reader and the command after success and after an error.
            Database.Close(RS, WCMD)
        End Try
    End Sub

    ''' <summary>
    ''' Proposes the level 0 row of one product. The old row is deleted and the new one inserted in
    ''' one batch.
    ''' </summary>
    Public Shared Sub NavrhnoutPultovouCenuProduktu(ByVal IDProdukt As Integer, ByVal Kurz As Double, ByVal IDArea As Integer)
        Dim WCMD As New SqlClient.SqlCommand
        Try
            Dim IDPproduktHlidky As Integer
            Dim CenaNakupni As Double
            Dim SQL As String
            ' The product's group is needed only in the price-list branch, where it selects the
            ' cross entry.
            IDPproduktHlidky = Produkty.Produkt.IDSkupina(IDProdukt)
            ' The branch is chosen from NakupniCena in Visual Basic, while the cost branch itself
            ' computes from the card's Cena_Nakupni column.
            CenaNakupni = Nakupni.Produktove.NakupniCena(IDProdukt)

            ' Everything below is one T-SQL batch: staging into @Ceny, DELETE of the old row, then
            ' the INSERT of the staged rows, all run by a single ExecuteNonQuery.
            SQL = ""

            ' The supplier is fetched once and declared as a variable, so every subquery of the
            ' batch filters on the same value.
            SQL &= "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & Produkty.Produkt.IDDodavatel(IDProdukt) & " "
            SQL &= "DECLARE @Kurz Decimal(19,5); SET @Kurz = " & cSQLnum(Kurz) & " "

            ' The identity column numbers staged rows 1, 2, 3 and so on, and these numbers become
            ' ID offsets in the final INSERT. ID_Hladina is never filled here, since the final
            ' INSERT writes level 0 directly.
            SQL &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            ' With a purchase price, the counter price is cost plus margin. Without one, it is
            ' built from the supplier price list in the Else branch.
            If CenaNakupni > 0 Then

                ' Both discount fields and the margin amount are staged as 0; only the margin
                ' percentage and the counter price are computed.
                SQL &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni)  "
                SQL &= "SELECT 	Produkty.ID as IDProdukt, "
                SQL &= "	0.0, "
                SQL &= "	0.0, "
                ' A product with Price_MarzeLocked keeps the margin already stored on its level 0
                ' row (MarzePevna). Otherwise the first non-NULL margin from sortiment, subgroup,
                ' group and supplier-wide entries is used, else 0.
                SQL &= "	CASE WHEN isnull(Produkty.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END, "
                SQL &= "	0.0, "
                ' Counter price is cost plus margin. Example: cost 80 at 25 % gives 80 + 80 / 100
                ' * 25 = 100. Kurz does not enter this branch.
                SQL &= "        (Produkty.Cena_Nakupni + (Produkty.Cena_Nakupni / 100 * (CASE WHEN isnull(Produkty.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END)))  "
                ' Only the given product, and only if it is a level 2 card of this supplier with a
                ' level 1 parent. Otherwise @Ceny stays empty, but the DELETE below still removes
                ' the product's level 0 row, so the product is left without a counter price.
                SQL &= "FROM    (SELECT -1 as IDTempParent,  ID, ID_Parent, Cena_Nakupni,Price_MarzeLocked FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2  AND ID=" & IDProdukt & ") Produkty "
                ' An inner join, so a card whose parent is not a level 1 card stages no row.
                SQL &= "	JOIN "
                SQL &= "	(SELECT ID, ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) Skupiny "
                SQL &= "	ON Produkty.ID_Parent=Skupiny.ID "

                SQL &= "	LEFT JOIN "
                ' The hierarchy is walked from the parent group's ID_Nazev to its sortiment,
                ' subgroup and group. Each step is a LEFT JOIN, so a break in the chain leaves the
                ' higher levels NULL, their margins unmatched, and the isnull chain skips them.
                SQL &= "	(SELECT ID, ID_Sortiment FROM SKLAD_CIS_Nazvy) PNazev ON PNazev.ID=Skupiny.ID_Nazev "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Skupina FROM SKLAD_CIS_Sortimenty) PSortiment ON PSortiment.ID=PNazev.ID_Sortiment "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=2) PPodskupina ON PPodskupina.ID=PSortiment.ID_Skupina"
                SQL &= "	LEFT JOIN "
                ' The margin lookups have no name-level entry (type 4). The most specific margin
                ' is the sortiment (type 3), then subgroup (2), group (1) and supplier-wide (-1).
                SQL &= "	(SELECT ID, -1 as ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=1) PSkupina ON PSkupina.ID=PPodskupina.ID_Parent "

                SQL &= "	LEFT JOIN  "
                ' The constant -1 on both sides joins the supplier-wide margin to every product
                ' row. A second top-level row for the same supplier and area would therefore list
                ' the product twice in @Ceny. A stored margin of 0 is turned into NULL, so the
                ' isnull chain moves on to the next level up instead of stopping at 0.
                SQL &= "	(SELECT -1 as IDTempParent, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeTopLevel "
                SQL &= "	ON Produkty.IDTempParent = MarzeTopLevel.IDTempParent "
                SQL &= "	LEFT JOIN  "
                ' Each margin subquery is filtered by supplier and area. With isnull(ID_Area,-1),
                ' an IDArea of -1 also matches margin rows stored without an area.
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSkupina "
                SQL &= "	ON MarzeSkupina.ID_Skupina = PSkupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=2 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzePodskupina "
                SQL &= "	ON MarzePodskupina.ID_Skupina = PPodskupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=3 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSortiment "
                SQL &= "	ON MarzeSortiment.ID_Skupina = PSortiment.ID "
                SQL &= " LEFT JOIN  "
                ' MarzePevna is read by this INSERT while the old level 0 row still exists, and
                ' the DELETE further down removes that same row. If the DELETE ran first, a locked
                ' margin would no longer be found and would fall back to 0.
                SQL &= "	(SELECT  Marze_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE  ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ")  MarzePevna ON MarzePevna.ID_Produkt=Produkty.ID "

                ' Keeps only products whose parent group row was found.
                SQL &= "WHERE   isnull(Skupiny.ID,-1) > 0 "

                SQL &= "DELETE 	SKLAD_Produkty_Ceny  "
                SQL &= "FROM	SKLAD_Produkty_Ceny "
                SQL &= "WHERE	SKLAD_Produkty_Ceny.ID_Hladina=0 AND SKLAD_Produkty_Ceny.ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea

            Else
                ' In this branch the staged margin and discount fields are all 0; only the counter
                ' price is computed.
                SQL &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni)  "
                SQL &= "SELECT 	Produkty.ID as IDProdukt, "
                SQL &= "	0.0, "
                SQL &= "	0.0, "
                SQL &= "	0.0, "
                SQL &= "	0.0, "
                ' Price from the supplier list plus margin, converted with @Kurz. The margin and
                ' discount columns are stored as 0. Example: list price 40, margin 50, Kurz 25
                ' gives (40 + 20) * 25 = 1500.
                SQL &= "        (SYSTEM_Kontakty_Cenik.Cena + (SYSTEM_Kontakty_Cenik.Cena / 100 * isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))))) * @Kurz  "

                ' The list price is reached through the cross entry of the product's group
                ' (IDSkupina) and the supplier's foreign code Cizi_Kod.
                SQL &= "FROM   (SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=@IDDodavatel AND SYSTEM_Kontakty_Cross.ID_Produkt=" & IDPproduktHlidky & ") SYSTEM_Kontakty_Cross  "
                SQL &= "        JOIN  "
                SQL &= "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cenik  "
                ' Cross entry and price list are matched on the supplier's foreign code. Several
                ' list rows with the same code each stage a row, giving the product one level 0
                ' row per match.
                SQL &= "       ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod  "
                SQL &= "	JOIN "
                SQL &= "	(SELECT -1 as IDTempParent,  ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2 AND ID=" & IDProdukt & " ) Produkty "
                ' The cross entry refers to the product's parent group, so the product is reached
                ' through its ID_Parent.
                SQL &= "	ON SYSTEM_Kontakty_Cross.ID_Produkt=Produkty.ID_Parent "
                SQL &= "	JOIN "
                SQL &= "	(SELECT ID, ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) Skupiny "
                ' The group card is joined straight from the cross entry instead of through the
                ' product.
                SQL &= "	ON SYSTEM_Kontakty_Cross.ID_Produkt=Skupiny.ID "

                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Sortiment FROM SKLAD_CIS_Nazvy) PNazev ON PNazev.ID=Skupiny.ID_Nazev "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Skupina FROM SKLAD_CIS_Sortimenty) PSortiment ON PSortiment.ID=PNazev.ID_Sortiment "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=2) PPodskupina ON PPodskupina.ID=PSortiment.ID_Skupina"
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, -1 as ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=1) PSkupina ON PSkupina.ID=PPodskupina.ID_Parent "

                SQL &= "	LEFT JOIN  "
                ' This branch has no MarzePevna join and no Price_MarzeLocked test, so the margin
                ' always comes from the hierarchy, whatever the card's lock.
                SQL &= "	(SELECT -1 as IDTempParent, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeTopLevel "
                SQL &= "	ON Produkty.IDTempParent = MarzeTopLevel.IDTempParent "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSkupina "
                SQL &= "	ON MarzeSkupina.ID_Skupina = PSkupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=2 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzePodskupina "
                SQL &= "	ON MarzePodskupina.ID_Skupina = PPodskupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=3 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSortiment "
                SQL &= "	ON MarzeSortiment.ID_Skupina = PSortiment.ID "

                SQL &= "WHERE   isnull(Skupiny.ID,-1) > 0 "

                ' This DELETE joins the same cross and price list tables as the INSERT. Without a
                ' list entry for the group, nothing is deleted and nothing is inserted, so the old
                ' counter price stays.
                SQL &= "DELETE 	SKLAD_Produkty_Ceny  "
                SQL &= "FROM	SKLAD_Produkty_Ceny "
                SQL &= "	JOIN "
                ' The DELETE starts from the product card, so only its own level 0 row in the
                ' given area is removed.
                SQL &= "	(SELECT  ID, ID_Parent FROM SKLAD_Produkty WHERE ID=" & IDProdukt & ") Produkty "
                SQL &= "	ON SKLAD_Produkty_Ceny.ID_Produkt=Produkty.ID "

                SQL &= "	JOIN "
                SQL &= "	(SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cross  "
                SQL &= "	ON SYSTEM_Kontakty_Cross.ID_Produkt=Produkty.ID_Parent "
                SQL &= "        JOIN  "
                SQL &= "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=@IDDodavatel) SYSTEM_Kontakty_Cenik  "
                SQL &= "       ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod  "

                SQL &= "WHERE	SKLAD_Produkty_Ceny.ID_Hladina=0 AND SKLAD_Produkty_Ceny.ID_Produkt=" & IDProdukt & " AND isnull(ID_Area,-1)=" & IDArea

            End If

            ' New IDs continue after the current maximum. With MAX(ID) 500 and three rows in
            ' @Ceny, the rows get 501, 502 and 503. An empty table starts from 0.
            SQL &= "DECLARE @CURMAXID int ; SET @CURMAXID= isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            ' MAX(ID) is taken after the DELETE. If the deleted row held the largest ID, the
            ' numbering restarts below it: with the deleted row at 500 and the next highest at
            ' 499, the new row gets 500.
            SQL &= "INSERT INTO SKLAD_Produkty_Ceny (ID  ,ID_PRodukt,ID_Hladina,Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni, ID_Area, Zmena_Datum,Zmena_IDUzivatel,Zmena_Zpusob) "
            ' Zmena_Zpusob 2 marks rows written by these bulk routines; the single-value setters
            ' write 1.
            SQL &= "SELECT 	ID + @CURMAXID , IDProdukt, 0, Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni," & IDArea & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & ",2 "
            SQL &= "FROM	@Ceny "
            ' The whole batch runs as one command with the default timeout, unlike the bulk
            ' routines, which set CommandTimeout.
            WCMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            WCMD.ExecuteNonQuery()

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' WCMD is replaced inside the Try, and it is that last command that Finally closes.
            Database.Close(WCMD)
        End Try

    End Sub

    ''' <summary>
    ''' Counter price of one product group, a level 1 card with no supplier, using the margins
    ''' stored with contact -1. Nothing is written when the group's purchase price is 0 or less.
    ''' </summary>
    Public Shared Sub NavrhnoutPultovouCenuSkupiny(ByVal IDskupina As Integer, ByVal Kurz As Double, ByVal IDArea As Integer, ByVal PrepsatZamcene As Boolean)
        Dim WCMD As New SqlClient.SqlCommand
        Try
            Dim CenaNakupni As Double
            Dim SQL As String
            ' The purchase price alone decides whether any SQL runs; at 0 or less the method ends
            ' without touching the table.
            CenaNakupni = Nakupni.Produktove.NakupniCena(IDskupina)

            SQL = ""

            SQL &= "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & -1 & " "
            SQL &= "DECLARE @Kurz Decimal(19,5); SET @Kurz = " & cSQLnum(Kurz) & " "

            ' Same staging table as in the product routine, with the identity column as the ID
            ' offset.
            SQL &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            If CenaNakupni > 0 Then

                SQL &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni)  "
                SQL &= "SELECT 	Produkty.ID as IDProdukt, "
                SQL &= "	0.0, "
                SQL &= "	0.0, "
                ' For groups, the margin lock is read from the group card itself.
                SQL &= "	CASE WHEN isnull(Skupiny.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END, "
                SQL &= "	0.0, "
                SQL &= "        (Produkty.Cena_Nakupni + (Produkty.Cena_Nakupni / 100 * (CASE WHEN isnull(Skupiny.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END)))  "
                ' With PrepsatZamcene False, groups with Price_Locked are left out of both the
                ' INSERT and the DELETE, so their counter price stays.
                SQL &= "FROM    (SELECT -1 as IDTempParent,  ID, ID_Parent ,Cena_Nakupni FROM SKLAD_Produkty WHERE isnull(ID_Dodavatel,-1)=@IDDodavatel AND ID_Level=1 " & IIf(PrepsatZamcene = False, "AND isnull(Price_Locked,0)=0 ", "") & " AND ID=" & IDskupina & ") Produkty "
                SQL &= "	JOIN "
                SQL &= "	(SELECT ID, ID_Parent,ID_Nazev, Price_MarzeLocked FROM SKLAD_Produkty WHERE ID_Level=1) Skupiny "
                ' Skupiny is the same card joined to itself by ID, to bring in ID_Nazev and
                ' Price_MarzeLocked.
                SQL &= "	ON Produkty.ID=Skupiny.ID "

                SQL &= "	LEFT JOIN "
                ' The hierarchy walk starts from the group card's own ID_Nazev, as the product
                ' routines start from the parent's.
                SQL &= "	(SELECT ID, ID_Sortiment FROM SKLAD_CIS_Nazvy) PNazev ON PNazev.ID=Skupiny.ID_Nazev "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Skupina FROM SKLAD_CIS_Sortimenty) PSortiment ON PSortiment.ID=PNazev.ID_Sortiment "
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=2) PPodskupina ON PPodskupina.ID=PSortiment.ID_Skupina"
                SQL &= "	LEFT JOIN "
                SQL &= "	(SELECT ID, -1 as ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=1) PSkupina ON PSkupina.ID=PPodskupina.ID_Parent "

                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT -1 as IDTempParent, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeTopLevel "
                SQL &= "	ON Produkty.IDTempParent = MarzeTopLevel.IDTempParent "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSkupina "
                SQL &= "	ON MarzeSkupina.ID_Skupina = PSkupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=2 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzePodskupina "
                SQL &= "	ON MarzePodskupina.ID_Skupina = PPodskupina.ID "
                SQL &= "	LEFT JOIN  "
                SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=3 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSortiment "
                SQL &= "	ON MarzeSortiment.ID_Skupina = PSortiment.ID "
                SQL &= " LEFT JOIN  "
                ' The locked margin is read from the group's own level 0 row in this area.
                SQL &= "	(SELECT  Marze_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE  ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ")  MarzePevna ON MarzePevna.ID_Produkt=Skupiny.ID "

                SQL &= "WHERE   isnull(Skupiny.ID,-1) > 0 "

                SQL &= "DELETE 	SKLAD_Produkty_Ceny  "
                ' This DELETE filters only on card ID, area and, when PrepsatZamcene is False,
                ' Price_Locked. It does not repeat the supplier and level tests of the staging
                ' INSERT, so a card that fails them loses its level 0 row and gets no replacement.
                SQL &= "FROM	SKLAD_Produkty_Ceny JOIN SKLAD_Produkty ON SKLAD_Produkty_Ceny.ID_Produkt=SKLAD_Produkty.ID "
                SQL &= "WHERE	SKLAD_Produkty_Ceny.ID_Hladina=0 AND SKLAD_Produkty_Ceny.ID_Produkt=" & IDskupina & " " & IIf(PrepsatZamcene = False, " AND isnull(SKLAD_Produkty.Price_Locked,0)=0 ", "") & " AND isnull(SKLAD_Produkty_Ceny.ID_Area,-1)=" & IDArea

                SQL &= "DECLARE @CURMAXID int ; SET @CURMAXID= isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
                SQL &= "INSERT INTO SKLAD_Produkty_Ceny (ID  ,ID_PRodukt,ID_Hladina,Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni, ID_Area, Zmena_Datum,Zmena_IDUzivatel,Zmena_Zpusob) "
                SQL &= "SELECT 	ID + @CURMAXID , IDProdukt, 0, Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni," & IDArea & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & ",2 "
                SQL &= "FROM	@Ceny "
                WCMD.CommandText = SQL
                WCMD.Connection = Database.Connection
                ' Runs only when the cost test passed; otherwise WCMD was never given text, and
                ' Finally closes it unused.
                WCMD.ExecuteNonQuery()
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(WCMD)
        End Try

    End Sub
    ''' <summary>
    ''' Brings counter price and margin of a group back in line, in the direction the margin lock
    ''' dictates. Both setters then recompute the level prices.
    ''' </summary>
    Public Shared Sub PrepocitatPultovouCenuSkupiny(ByVal IDskupina As Integer, ByVal Kurz As Double, ByVal IDArea As Integer, ByVal PrepsatZamcene As Boolean)
        Try
            ' Both inputs are read before either setter runs. Errors from the getters reach the
            ' Catch below; errors inside the setters are reported by the setters themselves.
            Dim CenaNakupni As Double = Nakupni.Produktove.NakupniCena(IDskupina)
            Dim JeZamcenaMarze As Boolean = ZamekMOCMarze(IDskupina)
            ' With a locked margin and a purchase price of 0, the counter price becomes 0.
            ' PrepocitatCeny then writes nothing, because both level setters stop on a counter
            ' price of 0, and the level rows keep their old values. With a free margin and cost 0,
            ' neither setter runs.
            If JeZamcenaMarze Then
                ' Locked margin: the price follows the cost. Example: cost 80 with margin 25 gives
                ' 100.
                PultovaCena(IDskupina, IDArea) = CenaNakupni + (CenaNakupni / 100 * PultovaMarze(IDskupina, IDArea))
            ElseIf CenaNakupni <> 0 Then
                ' Free margin: the margin follows the price. Example: cost 80 and counter price
                ' 100 give 100 / 80 * 20 = 25.
                PultovaMarze(IDskupina, IDArea) = 100 / CenaNakupni * (PultovaCena(IDskupina, IDArea) - CenaNakupni)
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Whole supplier, all price levels, no hierarchy or level filter.
    ''' </summary>
    Public Shared Sub NavrhnoutProdejniCenikProduktu(ByVal IDDodavatel As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean)
        ' The empty Collection and _unknown with -1 make the full overload act on every level
        ' above 0 with no hierarchy filter.
        NavrhnoutProdejniCenikProduktu(IDDodavatel, NETCore.Produkty.Enums.UrovenSkladu._unknown, -1, IDArea, IDImport, New Collection, PrepsatZamcene)
    End Sub
    ''' <summary>
    ''' Rebuilds the level rows of a supplier's products in three steps: delete, insert discounts,
    ''' fill prices from the counter price. Level 0 is never touched, because the level filter
    ''' always requires ID_Hladina above 0 or a listed level.
    ''' </summary>
    Public Shared Sub NavrhnoutProdejniCenikProduktu(ByVal IDDodavatel As Integer, ByVal IDLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDSkupinaProduktu As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PriceLevels As Collection, ByVal PrepsatZamcene As Boolean)
        Dim CMD As SqlClient.SqlCommand

        Try
            Dim SQL As String
            SQL = ""

            ' where holds the level filter as SQL text. It is reused unchanged in the DELETE, in
            ' the level list of step 2 and in the row filter of step 3, so all three steps act on
            ' the same levels.
            Dim where As String = ""

            ' Nothing or an empty collection selects every level above 0. Otherwise the list is
            ' ORed: levels 2 and 5 give " ( ID_Hladina=2 OR  ID_Hladina=5 ) ". Collection is
            ' 1-based.
            If (PriceLevels) Is Nothing Then
                where = " ID_Hladina>0 "
            ElseIf PriceLevels.Count = 0 Then
                where = " ID_Hladina>0 "
            Else
                ' Items are placed into the SQL text as they stand.
                For i As Integer = 1 To PriceLevels.Count
                    If i < PriceLevels.Count Then
                        where &= " ID_Hladina=" & PriceLevels(i) & " OR "
                    Else
                        where &= " ID_Hladina=" & PriceLevels(i) & " "
                    End If
                Next
                where = " (" & where & ") "
            End If


            ' Progress reports step 1 of 3 before the DELETE starts.
            MainForm.GetNew.RaiseProgress(3, 1, Translator.LocalizedStringByKey("<LS:880#>"))

            ' Step 1 removes the existing level rows of the supplier's cards for the selected
            ' levels and area, so step 2 can insert fresh rows without meeting old ones.
            SQL &= "DELETE SKLAD_Produkty_Ceny "
            SQL &= "FROM   SKLAD_Produkty_Ceny "
            SQL &= "       Join "
            ' The card join takes any card with this supplier, whatever its ID_Level.
            SQL &= "       SKLAD_Produkty ON SKLAD_Produkty_Ceny.ID_Produkt=SKLAD_Produkty.ID "
            SQL &= "               LEFT JOIN "
            ' The hierarchy joins in this statement serve only the optional IDLevel filter
            ' appended below.
            SQL &= "               (SELECT ID,ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) SkupinyProduktu "
            SQL &= "               ON SKLAD_Produkty.ID_Parent=SkupinyProduktu.ID"
            ' IDImport above 0 limits the step to products listed in that import. GROUP BY makes
            ' each product appear once even if the import lists it more than once.
            If IDImport > 0 Then
                SQL &= "                   Join (SELECT ID_Produkt FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Produkt) IMPORT_KartySkupin ON SKLAD_Produkty_Ceny.ID_Produkt=IMPORT_KartySkupin.ID_Produkt  "
            End If
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Sortiment FROM SKLAD_CIS_Nazvy) Nazvy "
            SQL &= "		        ON SkupinyProduktu.ID_Nazev=Nazvy.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Skupina FROM SKLAD_CIS_Sortimenty) Sortimenty "
            SQL &= "		        ON Nazvy.ID_Sortiment=Sortimenty.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Parent FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=2) ProduktovePodskupiny "
            SQL &= "		        ON Sortimenty.ID_Skupina=ProduktovePodskupiny.ID"
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=1) ProduktoveSkupiny "
            SQL &= "		        ON ProduktovePodskupiny.ID_Parent=ProduktoveSkupiny.ID "
            SQL &= "WHERE	SKLAD_Produkty.ID_Dodavatel=" & IDDodavatel & " AND"
            ' With PrepsatZamcene False, products with Price_Locked keep their level rows in every
            ' step.
            SQL &= "   	" & IIf(PrepsatZamcene = False, " isnull(SKLAD_Produkty.Price_Locked,0)=0 AND ", " ") & " "
            SQL &= "       " & where & " and                isnull(SKLAD_Produkty_Ceny.ID_Area,-1)=" & IDArea & "                 "
            ' Because of isnull(...,-1), passing -1 selects products that have no entry at that
            ' level.
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   AND isnull(Nazvy.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND isnull(Sortimenty.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND isnull(ProduktovePodskupiny.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND isnull(ProduktoveSkupiny.ID,-1)=" & IDSkupinaProduktu & " "
                End Select
            End If

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            ' A CommandTimeout of 0 means the command may run without a time limit.
            CMD.CommandTimeout = 0
            ' Step 1 runs as its own command; steps 2 and 3 follow as separate commands.
            CMD.ExecuteNonQuery()

            Database.Close(CMD)

            ' Progress reports step 2 of 3.
            MainForm.GetNew.RaiseProgress(3, 2, Translator.LocalizedStringByKey("<LS:881#>"))

            SQL = ""
            ' One staged row per product and level; the identity column becomes the ID offset in
            ' the final INSERT.
            SQL &= "DECLARE        @Ceny1 Table (ID int identity(1,1), ID_Produkt int, ID_Hladina int, Rabat_Procenta Decimal(19,5)) "
            SQL &= "INSERT INTO	@Ceny1 (ID_Produkt, ID_Hladina, Rabat_Procenta) "
            SQL &= "SELECT         SKLAD_Produkty.ID as ID_Produkt, "
            SQL &= "               GLOBAL_Cenovehladiny.ID as ID_Hladina,"
            ' The discount comes from the most specific entry: name, sortiment, subgroup, group,
            ' supplier-wide, then the level's own default, then 0. Only NULL falls through to the
            ' next level. A stored 0 % stops the search at its level.
            SQL &= "               isnull(Rabat_Nazev.Rabat, isnull(Rabat_Sortiment.Rabat, isnull(Rabat_Podskupina.Rabat, isnull(Rabat_Skupina.Rabat, isnull(Rabat_Vse.Rabat, isnull(GLOBAL_Cenovehladiny.Rabat_Procenta, 0.0)))))) "
            ' The inner SELECT adds ID as ID_Hladina. This lets the same where text, written
            ' against ID_Hladina, also filter the price level table.
            SQL &= "FROM           (SELECT 0 as RALMETEC,GLOBAL_Cenovehladiny.* FROM  (SELECT *, ID as ID_Hladina FROM GLOBAL_Cenovehladiny ) GLOBAL_Cenovehladiny where " & where & ") GLOBAL_Cenovehladiny "
            SQL &= "               LEFT JOIN "
            ' RALMETEC is 0 on both sides, so every selected price level is paired with every product
            ' of the supplier. Each pair becomes one row in @Ceny1.
            SQL &= "   	        (SELECT 0 as RALMETEC ,SKLAD_Produkty.ID, SKLAD_Produkty.ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=" & IDDodavatel & "  " & IIf(PrepsatZamcene = False, " AND isnull(SKLAD_Produkty.Price_Locked,0)=0  ", " ") & " ) SKLAD_Produkty "
            SQL &= "               ON SKLAD_Produkty.RALMETEC=GLOBAL_Cenovehladiny.RALMETEC"
            ' Placed after the LEFT JOIN, this inner join to the import list keeps only pairs
            ' whose product is listed.
            If IDImport > 0 Then
                SQL &= "                   Join (SELECT ID_Produkt FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Produkt)  IMPORT_KartySkupin ON SKLAD_Produkty.ID=IMPORT_KartySkupin.ID_Produkt "
            End If
            SQL &= ""

            SQL &= "               LEFT JOIN "
            SQL &= "               (SELECT ID,ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) SkupinyProduktu "
            SQL &= "               ON SKLAD_Produkty.ID_Parent=SkupinyProduktu.ID"

            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Sortiment FROM SKLAD_CIS_Nazvy) Nazvy "
            SQL &= "		        ON SkupinyProduktu.ID_Nazev=Nazvy.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Skupina FROM SKLAD_CIS_Sortimenty) Sortimenty "
            SQL &= "		        ON Nazvy.ID_Sortiment=Sortimenty.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Parent FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=2) ProduktovePodskupiny "
            SQL &= "		        ON Sortimenty.ID_Skupina=ProduktovePodskupiny.ID"
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=1) ProduktoveSkupiny "
            SQL &= "		        ON ProduktovePodskupiny.ID_Parent=ProduktoveSkupiny.ID "
            SQL &= ""
            SQL &= "               LEFT JOIN "
            ' Each discount subquery matches both the level and the hierarchy node, so a discount
            ' stored for one level never applies to another. Example: a sortiment discount of 5 %
            ' for level 2 and none for level 3 gives level 2 5 % and lets level 3 fall through to
            ' the subgroup.
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=4 AND ID_Kontakt=" & IDDodavatel & " AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Nazev "
            SQL &= "		        ON Rabat_Nazev.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Nazev.ID_Skupina = Nazvy.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=3 AND ID_Kontakt=" & IDDodavatel & " AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Sortiment "
            SQL &= "		        ON Rabat_Sortiment.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Sortiment.ID_Skupina = Sortimenty.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=2 AND ID_Kontakt=" & IDDodavatel & " AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Podskupina "
            SQL &= "		        ON Rabat_Podskupina.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Podskupina.ID_Skupina = ProduktovePodskupiny.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=1 AND ID_Kontakt=" & IDDodavatel & " AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Skupina "
            SQL &= "		        ON Rabat_Skupina.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Skupina.ID_Skupina = ProduktoveSkupiny.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=" & IDDodavatel & " AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Vse "
            SQL &= "		        ON Rabat_Vse.ID_Hladina = GLOBAL_Cenovehladiny.ID "
            ' No WHERE precedes this point in the staging SELECT, so the hierarchy filter starts
            ' one.
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   WHERE isnull(Nazvy.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   WHERE isnull(Sortimenty.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   WHERE isnull(ProduktovePodskupiny.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   WHERE isnull(ProduktoveSkupiny.ID,-1)=" & IDSkupinaProduktu & " "
                End Select
            End If

            ' Taken after step 1's DELETE, so numbering continues from the highest ID left in the
            ' table.
            SQL &= "DECLARE	    @CenyMaxID int ; SET @CenyMaxID = isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            SQL &= "INSERT INTO    SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Rabat_Procenta, Rabat_Castka, Marze_Procenta, Marze_Castka, Cena_Prodejni,ID_Area,Zmena_Datum,Zmena_IDUzivatel,Zmena_Zpusob) "
            ' Price and amount are inserted as 0 and filled in by the next step.
            SQL &= "SELECT	        ID + @CenyMaxID, ID_Produkt,ID_Hladina, Rabat_Procenta ,0.0,0.0,0.0,0.0," & IDArea & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & ",2 "
            SQL &= "FROM	        @Ceny1 "

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 0
            CMD.ExecuteNonQuery()

            Database.Close(CMD)
            ' Progress reports step 3 of 3.
            MainForm.GetNew.RaiseProgress(3, 3, Translator.LocalizedStringByKey("<LS:882#>"))
            SQL = ""
            ' Step 3 fills price and amount of the rows inserted in step 2, from each product's
            ' counter price in the same area.
            SQL &= "               UPDATE SKLAD_Produkty_Ceny "
            ' Example: counter price 250 at 20 % gives price 200 and amount 50. A counter price of
            ' 0 or NULL gives price and amount 0.
            SQL &= "SET		    SKLAD_Produkty_Ceny.Cena_Prodejni = CASE WHEN isnull(CenaPult.Cena,0.0) <> 0.0 THEN CenaPult.Cena - ((CenaPult.Cena / 100) * SKLAD_Produkty_Ceny.Rabat_Procenta) ELSE 0.0 END, "
            ' The amount expression reduces to CenaPult.Cena / 100 * Rabat_Procenta. Example: 400
            ' at 15 % gives price 340 and amount 400 - 340 = 60.
            SQL &= "		        SKLAD_Produkty_Ceny.Rabat_Castka = CASE WHEN isnull(CenaPult.Cena,0.0) <> 0.0 THEN CenaPult.Cena - (CenaPult.Cena - ((CenaPult.Cena / 100) * SKLAD_Produkty_Ceny.Rabat_Procenta)) ELSE 0.0 END "
            SQL &= "               FROM SKLAD_Produkty_Ceny  "
            SQL &= "               JOIN "
            ' Only products with a level 0 row in this area are joined. Others keep the zero price
            ' from step 2.
            SQL &= "		        (SELECT ID, ID_Produkt, Cena_Prodejni as Cena FROM SKLAD_Produkty_Ceny WHERE ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ") CenaPult "
            SQL &= "		        ON SKLAD_Produkty_Ceny.ID_Produkt=CenaPult.ID_Produkt "
            SQL &= "               JOIN "
            ' The card filters repeat step 2's supplier and lock tests, so only rows of products
            ' that step 2 could have rebuilt are updated.
            SQL &= "		        (SELECT * FROM SKLAD_Produkty WHERE ID_Dodavatel=" & IDDodavatel & " " & IIf(PrepsatZamcene = False, " AND isnull(SKLAD_Produkty.Price_Locked,0)=0  ", " ") & ") SKLAD_Produkty "
            SQL &= "		        ON SKLAD_Produkty.ID=SKLAD_Produkty_Ceny.ID_Produkt "
            If IDImport > 0 Then
                SQL &= "                   Join (SELECT ID_Produkt FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Produkt)  IMPORT_KartySkupin ON SKLAD_Produkty.ID=IMPORT_KartySkupin.ID_Produkt "
            End If
            SQL &= "               JOIN "
            ' Joining on ID limits the update to rows of the selected price levels.
            SQL &= "		        (SELECT * FROM SKLAD_Produkty_Ceny WHERE " & where & ") OstatniHladiny "
            SQL &= "		        ON OstatniHladiny.ID=SKLAD_Produkty_Ceny.ID "
            SQL &= ""
            SQL &= "               LEFT JOIN "
            SQL &= "               (SELECT ID,ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) SkupinyProduktu "
            SQL &= "               ON SKLAD_Produkty.ID_Parent=SkupinyProduktu.ID"

            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Sortiment FROM SKLAD_CIS_Nazvy) Nazvy "
            SQL &= "		        ON SkupinyProduktu.ID_Nazev=Nazvy.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Skupina FROM SKLAD_CIS_Sortimenty) Sortimenty "
            SQL &= "		        ON Nazvy.ID_Sortiment=Sortimenty.ID "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID,ID_Parent FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=2) ProduktovePodskupiny "
            SQL &= "		        ON Sortimenty.ID_Skupina=ProduktovePodskupiny.ID"
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID FROM SKLAD_CIS_ProduktoveSkupiny WHERE ID_Level=1) ProduktoveSkupiny "
            SQL &= "		        ON ProduktovePodskupiny.ID_Parent=ProduktoveSkupiny.ID "

            ' The area test leaves rows of other areas for the same product unchanged.
            SQL &= "WHERE          isnull(SKLAD_Produkty_Ceny.ID_Area,-1)=" & IDArea & " "
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   AND isnull(Nazvy.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND isnull(Sortimenty.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND isnull(ProduktovePodskupiny.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND isnull(ProduktoveSkupiny.ID,-1)=" & IDSkupinaProduktu & " "
                End Select
            End If

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 0
            CMD.ExecuteNonQuery()

            Database.Close(CMD)

            ' RaiseProgress without arguments runs here on success and again after the Try, so it
            ' is also reached after an error.
            MainForm.GetNew.RaiseProgress()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        MainForm.GetNew.RaiseProgress()

    End Sub

    ''' <summary>
    ''' All groups, all price levels, no hierarchy or level filter.
    ''' </summary>
    Public Shared Sub NavrhnoutProdejniCenikSkupin(ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean)
        ' As in the product overload, _unknown, -1 and an empty Collection mean all groups, every
        ' level above 0 and no hierarchy filter.
        NavrhnoutProdejniCenikSkupin(NETCore.Produkty.Enums.UrovenSkladu._unknown, -1, IDArea, IDImport, New Collection, PrepsatZamcene)
    End Sub
    ''' <summary>
    ''' Same three steps as NavrhnoutProdejniCenikProduktu, for level 1 group cards with the
    ''' discounts stored without a supplier.
    ''' </summary>
    Public Shared Sub NavrhnoutProdejniCenikSkupin(ByVal IDLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDSkupinaProduktu As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PriceLevels As Collection, ByVal PrepsatZamcene As Boolean)
        Try
            Dim SQL As String
            SQL = ""

            Dim where As String = ""

            ' Same level filter text as in NavrhnoutProdejniCenikProduktu, reused by all three
            ' steps.
            If (PriceLevels) Is Nothing Then
                where = " ID_Hladina>0 "
            ElseIf PriceLevels.Count = 0 Then
                where = " ID_Hladina>0 "
            Else
                For i As Integer = 1 To PriceLevels.Count
                    If i < PriceLevels.Count Then
                        where &= " ID_Hladina=" & PriceLevels(i) & " OR "
                    Else
                        where &= " ID_Hladina=" & PriceLevels(i) & " "
                    End If
                Next
                where = " (" & where & ") "
            End If


            Dim CMD As SqlClient.SqlCommand

            ' The Events interface gets progress as UI events instead of the progress bar.
            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MainForm.GetNew.RaiseProgress(3, 1, Translator.LocalizedStringByKey("<LS:880#>")) Else UIPrivate.AddEvent(PrivateEvent._TextInfo, Translator.LocalizedString(880))

            ' Step 1 deletes the selected level rows of group cards.
            SQL &= "DELETE    SKLAD_Produkty_Ceny "
            SQL &= "FROM       SKLAD_Produkty_Ceny "
            SQL &= "                   Join "
            SQL &= "                   SKLAD_Produkty SkupinyProduktu "
            SQL &= "                   ON SKLAD_Produkty_Ceny.ID_Produkt=SkupinyProduktu.ID "
            If IDImport > 0 Then
                ' For groups, the import is matched on ID_Skupina, once per group.
                SQL &= "                   Join (SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Skupina)  IMPORT_KartySkupin ON SkupinyProduktu.ID=IMPORT_KartySkupin.ID_Skupina "
            End If
            ' Only level 1 cards are touched, whatever their supplier.
            SQL &= "WHERE	    SkupinyProduktu.ID_Level=1 AND"
            SQL &= "   	            " & IIf(PrepsatZamcene = False, " isnull(SkupinyProduktu.Price_Locked,0)=0 AND ", "") & " "
            SQL &= "                   " & where & " and                                isnull(SKLAD_Produkty_Ceny.ID_Area,-1)=" & IDArea & "                                "
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        ' These filters compare the card's own columns with = and no isnull, so -1
                        ' does not match a NULL column here, unlike in the product routine.
                        SQL &= "   AND SkupinyProduktu.ID_Nazev=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND SkupinyProduktu.ID_Sortiment=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND SkupinyProduktu.ID_Podskupina=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND SkupinyProduktu.ID_Skupina=" & IDSkupinaProduktu & " "
                End Select
            End If

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 0
            ' Step 1 runs as its own command before steps 2 and 3.
            CMD.ExecuteNonQuery()

            Database.Close(CMD)

            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MainForm.GetNew.RaiseProgress(3, 2, Translator.LocalizedStringByKey("<LS:881#>")) Else UIPrivate.AddEvent(PrivateEvent._TextInfo, Translator.LocalizedString(881))

            SQL = ""
            SQL &= "DECLARE        @Ceny1 Table (ID int identity(1,1), ID_Produkt int, ID_Hladina int, Rabat_Procenta Decimal(19,5)) "
            SQL &= "INSERT INTO	@Ceny1 (ID_Produkt, ID_Hladina, Rabat_Procenta) "
            SQL &= "SELECT             SKLAD_Produkty.ID as ID_Produkt, "
            SQL &= "                           GLOBAL_Cenovehladiny.ID as ID_Hladina,"
            SQL &= "                           isnull(Rabat_Nazev.Rabat, isnull(Rabat_Sortiment.Rabat, isnull(Rabat_Podskupina.Rabat, isnull(Rabat_Skupina.Rabat, isnull(Rabat_Vse.Rabat, isnull(GLOBAL_Cenovehladiny.Rabat_Procenta, 0.0)))))) "
            SQL &= "FROM                (SELECT 0 as RALMETEC,GLOBAL_Cenovehladiny.* FROM  (SELECT *, ID as ID_Hladina FROM GLOBAL_Cenovehladiny ) GLOBAL_Cenovehladiny where " & where & ") GLOBAL_Cenovehladiny "
            SQL &= "                           LEFT JOIN "
            ' Level 1 cards are taken with no supplier filter, and each is paired with every
            ' selected level.
            SQL &= "   	                       (SELECT 0 as RALMETEC ,SKLAD_Produkty.ID, SKLAD_Produkty.ID_Parent FROM SKLAD_Produkty WHERE ID_Level=1  " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0 ", "") & ") SKLAD_Produkty "
            SQL &= "                           ON SKLAD_Produkty.RALMETEC=GLOBAL_Cenovehladiny.RALMETEC"
            If IDImport > 0 Then
                ' The import list is matched on ID_Skupina against the card ID, once per group.
                SQL &= "                   Join (SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Skupina)  IMPORT_KartySkupin ON SKLAD_Produkty.ID=IMPORT_KartySkupin.ID_Skupina "
            End If
            SQL &= ""
            SQL &= "               LEFT JOIN "
            ' Group cards carry their own ID_Nazev, ID_Sortiment, ID_Podskupina and ID_Skupina, so
            ' no hierarchy joins are needed.
            SQL &= "               (SELECT ID,ID_Parent,ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina FROM SKLAD_Produkty WHERE ID_Level=1) SkupinyProduktu "
            SQL &= "               ON SKLAD_Produkty.ID=SkupinyProduktu.ID "
            SQL &= ""
            SQL &= "               LEFT JOIN "
            ' isnull(ID_Kontakt,-1)=-1 takes entries stored with contact -1 or with no contact at
            ' all.
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=4 AND isnull(ID_Kontakt,-1)=-1 AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Nazev "
            SQL &= "		        ON Rabat_Nazev.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Nazev.ID_Skupina = SkupinyProduktu.ID_Nazev "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=3 AND isnull(ID_Kontakt,-1)=-1 AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Sortiment "
            SQL &= "		        ON Rabat_Sortiment.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Sortiment.ID_Skupina = SkupinyProduktu.ID_Sortiment "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=2 AND isnull(ID_Kontakt,-1)=-1 AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Podskupina "
            SQL &= "		        ON Rabat_Podskupina.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Podskupina.ID_Skupina = SkupinyProduktu.ID_Podskupina "
            SQL &= "               LEFT JOIN "
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=1 AND isnull(ID_Kontakt,-1)=-1 AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Skupina "
            SQL &= "		        ON Rabat_Skupina.ID_Hladina = GLOBAL_Cenovehladiny.ID AND Rabat_Skupina.ID_Skupina = SkupinyProduktu.ID_Skupina "
            SQL &= "               LEFT JOIN "
            ' Rabat_Vse matches only on the level; its ID_Skupina=-1 test sits inside the
            ' subquery.
            SQL &= "		        (SELECT ID, ID_Kontakt,ID_Hladina, ID_Skupina , Rabat_Procenta as Rabat FROM SYSTEM_Kontakty_Ceny WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND isnull(ID_Kontakt,-1)=-1 AND isnull(SYSTEM_Kontakty_Ceny.ID_Area,-1)=" & IDArea & ") Rabat_Vse "
            SQL &= "		        ON Rabat_Vse.ID_Hladina = GLOBAL_Cenovehladiny.ID "
            ' Step 2 has no WHERE before this point, so the hierarchy filter starts one.
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   WHERE SkupinyProduktu.ID_Nazev=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   WHERE SkupinyProduktu.ID_Sortiment=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   WHERE SkupinyProduktu.ID_Podskupina=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   WHERE SkupinyProduktu.ID_Skupina=" & IDSkupinaProduktu & " "
                End Select
            End If

            SQL &= "DECLARE	    @CenyMaxID int ; SET @CenyMaxID = isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            SQL &= "INSERT INTO    SKLAD_Produkty_Ceny (ID, ID_Produkt, ID_Hladina, Rabat_Procenta, Rabat_Castka, Marze_Procenta, Marze_Castka, Cena_Prodejni,ID_Area,Zmena_Datum,Zmena_IDUzivatel,Zmena_Zpusob) "
            SQL &= "SELECT	        ID + @CenyMaxID, ID_Produkt,ID_Hladina, Rabat_Procenta ,0.0,0.0,0.0,0.0," & IDArea & ",GetDate()," & CurrentConnection.mdCurrent.User.ID & ",2 "
            SQL &= "FROM	        @Ceny1 "

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 0
            CMD.ExecuteNonQuery()

            Database.Close(CMD)
            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MainForm.GetNew.RaiseProgress(3, 3, Translator.LocalizedStringByKey("<LS:882#>")) Else UIPrivate.AddEvent(PrivateEvent._TextInfo, Translator.LocalizedString(882))
            SQL = ""
            SQL &= "               UPDATE SKLAD_Produkty_Ceny "
            ' Same price and amount formula as in the product routine. Groups without a level 0
            ' row in this area are not joined and keep price and amount 0 from step 2.
            SQL &= "SET		    SKLAD_Produkty_Ceny.Cena_Prodejni = CASE WHEN isnull(CenaPult.Cena,0.0) <> 0.0 THEN CenaPult.Cena - ((CenaPult.Cena / 100) * SKLAD_Produkty_Ceny.Rabat_Procenta) ELSE 0.0 END, "
            SQL &= "		        SKLAD_Produkty_Ceny.Rabat_Castka = CASE WHEN isnull(CenaPult.Cena,0.0) <> 0.0 THEN CenaPult.Cena - (CenaPult.Cena - ((CenaPult.Cena / 100) * SKLAD_Produkty_Ceny.Rabat_Procenta)) ELSE 0.0 END "
            SQL &= "               FROM SKLAD_Produkty_Ceny  "
            SQL &= "               JOIN "
            SQL &= "		        (SELECT ID, ID_Produkt, Cena_Prodejni as Cena FROM SKLAD_Produkty_Ceny WHERE ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ") CenaPult "
            SQL &= "		        ON SKLAD_Produkty_Ceny.ID_Produkt=CenaPult.ID_Produkt "
            SQL &= "               JOIN "
            ' The card filters repeat step 2's level and lock tests.
            SQL &= "		        (SELECT * FROM SKLAD_Produkty WHERE ID_Level=1 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0 ", "") & " ) SKLAD_Produkty "
            SQL &= "		        ON SKLAD_Produkty.ID=SKLAD_Produkty_Ceny.ID_Produkt "
            If IDImport > 0 Then
                SQL &= "                   Join (SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Skupina)  IMPORT_KartySkupin ON SKLAD_Produkty.ID=IMPORT_KartySkupin.ID_Skupina "
            End If
            SQL &= "               JOIN "
            SQL &= "		        (SELECT * FROM SKLAD_Produkty_Ceny WHERE " & where & ") OstatniHladiny "
            SQL &= "		        ON OstatniHladiny.ID=SKLAD_Produkty_Ceny.ID "
            SQL &= ""
            SQL &= "               LEFT JOIN "
            SQL &= "               (SELECT ID,ID_Parent,ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina FROM SKLAD_Produkty WHERE ID_Level=1) SkupinyProduktu "
            SQL &= "               ON SKLAD_Produkty.ID=SkupinyProduktu.ID "

            SQL &= "WHERE          isnull(SKLAD_Produkty_Ceny.ID_Area,-1)=" & IDArea & " "
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   AND SkupinyProduktu.ID_Nazev=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND SkupinyProduktu.ID_Sortiment=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND SkupinyProduktu.ID_Podskupina=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND SkupinyProduktu.ID_Skupina=" & IDSkupinaProduktu & " "
                End Select
            End If

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 0
            CMD.ExecuteNonQuery()

            Database.Close(CMD)

        Catch ex As Exception
            ' Outside the Events interface the error is shown. Under Events it propagates to the
            ' caller, unlike in the other methods here.
            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Else
                Throw ex
            End If
        Finally
            ' Under Events the progress bar is not reset, since the steps were reported as UI
            ' events.
            If CurrentConnection.mdCurrent.User.InterfaceType <> Login.Enums.InterfaceTypes.Events Then MainForm.GetNew.RaiseProgress()
        End Try

    End Sub

    ''' <summary>
    ''' Whole supplier, no hierarchy filter.
    ''' </summary>
    Public Shared Sub NavrhnoutPultoveCenyProduktu(ByVal IDDodavatel As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal JenZamcenaMarze As Boolean)
        ' _unknown and -1 turn off the hierarchy filter of the full overload.
        NavrhnoutPultoveCenyProduktu(IDDodavatel, NETCore.Produkty.Enums.UrovenSkladu._unknown, -1, IDArea, IDImport, PrepsatZamcene, JenZamcenaMarze)
    End Sub
    ''' <summary>
    ''' Counter prices of all level 2 cards of a supplier that have a purchase price above 0.
    ''' JenZamcenaMarze limits the run to cards with a locked margin.
    ''' </summary>
    Public Shared Sub NavrhnoutPultoveCenyProduktu(ByVal IDDodavatel As Integer, ByVal IDLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDSkupinaProduktu As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal JenZamcenaMarze As Boolean)
        Dim CMD As SqlClient.SqlCommand

        Try
            Dim SQL As String
            SQL = ""

            SQL &= "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & IDDodavatel & " "
            ' Same staging table as the single-product routine; the identity column gives the ID
            ' offsets.
            SQL &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            SQL &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni)  "
            SQL &= "SELECT 	Produkty.ID as IDProdukt, "
            SQL &= "	0.0, "
            SQL &= "	0.0, "
            SQL &= "	CASE WHEN isnull(Produkty.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END, "
            SQL &= "	0.0, "
            SQL &= "        (Produkty.Cena_Nakupni + (Produkty.Cena_Nakupni / 100 * (CASE WHEN isnull(Produkty.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END)))  "
            ' Only cards with a purchase price above 0 are staged, so the cost-plus-margin formula
            ' never starts from zero cost. Example: cost 60 at 30 % gives 60 + 18 = 78.
            ' JenZamcenaMarze tests Price_MarzeLocked=1 exactly, while ZamekMOCMarze reads any
            ' non-zero value as locked.
            SQL &= "FROM   (SELECT -1 as IDTempParent,  ID, ID_Parent, Cena_Nakupni, Price_MarzeLocked FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0 ", "") & " AND isnull(Cena_Nakupni,0.0)>0.0 " & IIf(JenZamcenaMarze, " AND Price_MarzeLocked=1 ", "") & ") Produkty "
            If IDImport > 0 Then
                ' GROUP BY keeps each product once in @Ceny, even when the import lists it more
                ' than once.
                SQL &= "                   Join (SELECT ID_Produkt FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Produkt)  IMPORT_KartySkupin ON Produkty.ID=IMPORT_KartySkupin.ID_Produkt "
            End If
            ' Inner join: a card whose parent is not a level 1 card stages nothing, and since the
            ' DELETE uses the same join, its old row stays.
            SQL &= "	JOIN "
            SQL &= "	(SELECT ID, ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) Skupiny "
            SQL &= "	ON Produkty.ID_Parent=Skupiny.ID "

            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Sortiment FROM SKLAD_CIS_Nazvy) PNazev ON PNazev.ID=Skupiny.ID_Nazev "
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Skupina FROM SKLAD_CIS_Sortimenty) PSortiment ON PSortiment.ID=PNazev.ID_Sortiment "
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=2) PPodskupina ON PPodskupina.ID=PSortiment.ID_Skupina"
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, -1 as ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=1) PSkupina ON PSkupina.ID=PPodskupina.ID_Parent "

            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT -1 as IDTempParent, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeTopLevel "
            SQL &= "	ON Produkty.IDTempParent = MarzeTopLevel.IDTempParent "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSkupina "
            SQL &= "	ON MarzeSkupina.ID_Skupina = PSkupina.ID "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=2 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzePodskupina "
            SQL &= "	ON MarzePodskupina.ID_Skupina = PPodskupina.ID "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=3 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSortiment "
            SQL &= "	ON MarzeSortiment.ID_Skupina = PSortiment.ID "
            SQL &= " LEFT JOIN  "
            ' The locked margin comes from the level 0 row that the DELETE below removes. The
            ' INSERT into @Ceny has to come first so that MarzePevna still finds that row.
            SQL &= "	(SELECT  Marze_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE  ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ")  MarzePevna ON MarzePevna.ID_Produkt=Produkty.ID "
            ' The hierarchy filter opens with WHERE because the INSERT has no WHERE of its own.
            SQL &= "   "
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   WHERE isnull(PNazev.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   WHERE isnull(PSortiment.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   WHERE isnull(PPodskupina.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   WHERE isnull(PSkupina.ID,-1)=" & IDSkupinaProduktu & " "
                End Select
            End If
            SQL &= "DELETE 	SKLAD_Produkty_Ceny  "
            SQL &= "FROM	SKLAD_Produkty_Ceny "
            If IDImport > 0 Then
                ' Here the import list is not grouped. A product listed twice still has its row
                ' removed once, because DELETE removes each target row once however many join
                ' matches it has.
                SQL &= "                   Join (SELECT ID_Produkt FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & ")   IMPORT_KartySkupin ON SKLAD_Produkty_Ceny.ID_Produkt=IMPORT_KartySkupin.ID_Produkt "
            End If
            SQL &= "	JOIN "
            ' The DELETE repeats the card filters of the INSERT, so only rows that get a
            ' replacement are removed.
            SQL &= "	(SELECT  ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=@IDDodavatel AND ID_Level=2 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0", "") & " AND isnull(Cena_Nakupni,0.0)>0.0 " & IIf(JenZamcenaMarze, " AND Price_MarzeLocked=1 ", "") & ") Produkty "
            SQL &= "	ON SKLAD_Produkty_Ceny.ID_Produkt=Produkty.ID "
            SQL &= "	JOIN "
            SQL &= "	(SELECT ID, ID_Parent,ID_Nazev FROM SKLAD_Produkty WHERE ID_Level=1) Skupiny "
            SQL &= "	ON Produkty.ID_Parent=Skupiny.ID "

            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Sortiment FROM SKLAD_CIS_Nazvy) PNazev ON PNazev.ID=Skupiny.ID_Nazev "
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Skupina FROM SKLAD_CIS_Sortimenty) PSortiment ON PSortiment.ID=PNazev.ID_Sortiment "
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=2) PPodskupina ON PPodskupina.ID=PSortiment.ID_Skupina"
            SQL &= "	LEFT JOIN "
            SQL &= "	(SELECT ID, -1 as ID_Parent FROM SKLAD_CIS_Produktoveskupiny WHERE ID_LEvel=1) PSkupina ON PSkupina.ID=PPodskupina.ID_Parent "

            ' Only level 0 rows in the area are removed; rows of levels above 0 stay as they are.
            SQL &= "WHERE	SKLAD_Produkty_Ceny.ID_Hladina=0  AND isnull(ID_Area,-1)=" & IDArea & " "
            ' The DELETE repeats the hierarchy filter of the staging INSERT with the same
            ' isnull(...,-1) tests.
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   AND isnull(PNazev.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND isnull(PSortiment.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND isnull(PPodskupina.ID,-1)=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND isnull(PSkupina.ID,-1)=" & IDSkupinaProduktu & " "
                End Select
            End If

            ' Taken after the DELETE, so numbering continues from the highest ID still in the
            ' table.
            SQL &= "DECLARE @CURMAXID int ; SET @CURMAXID= isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            ' This insert does not set Zmena_Datum, Zmena_IDUzivatel or Zmena_Zpusob, unlike
            ' NavrhnoutPultovouCenuProduktu.
            SQL &= "INSERT INTO SKLAD_Produkty_Ceny (ID  ,ID_PRodukt,ID_Hladina,Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni, ID_Area) "
            SQL &= "SELECT 	ID + @CURMAXID , IDProdukt, 0, Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni , " & IDArea & " "
            SQL &= "FROM	@Ceny "

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            ' CommandTimeout is in seconds.
            CMD.CommandTimeout = 100000
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' All groups, no hierarchy filter.
    ''' </summary>
    Public Shared Sub NavrhnoutPultoveCenySkupin(ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal JenZamcenaMarze As Boolean)
        ' _unknown and -1 turn off the hierarchy filter of the full overload.
        NavrhnoutPultoveCenySkupin(NETCore.Produkty.Enums.UrovenSkladu._unknown, -1, IDArea, IDImport, PrepsatZamcene, JenZamcenaMarze)
    End Sub

    ''' <summary>
    ''' Counter prices of level 1 group cards with a purchase price above 0, using margins stored
    ''' with contact -1.
    ''' </summary>
    Public Shared Sub NavrhnoutPultoveCenySkupin(ByVal IDLevel As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDSkupinaProduktu As Integer, ByVal IDArea As Integer, ByVal IDImport As Integer, ByVal PrepsatZamcene As Boolean, ByVal JenZamcenaMarze As Boolean)
        Dim CMD As SqlClient.SqlCommand
        Try
            Dim SQL As String
            SQL = ""

            ' ID_Kontakt is compared with =, so margin rows whose contact is NULL do not match
            ' here.
            SQL &= "DECLARE @IDDodavatel int ; SET @IDDodavatel = " & -1 & " "
            SQL &= "DECLARE @Ceny Table (ID int identity(1,1), IDProdukt int, ID_Hladina int, Rabat_Procenta Decimal(19,5),Rabat_Castka Decimal(19,5), Marze_Procenta Decimal(19,5), Marze_Castka Decimal(19,5),Cena_Prodejni Decimal(19,5) ) "
            SQL &= "INSERT INTO @Ceny (IDProdukt, Rabat_Procenta, Rabat_Castka , Marze_Procenta, Marze_Castka, Cena_Prodejni)  "
            SQL &= "SELECT 	Produkty.ID as IDProdukt, "
            SQL &= "	0.0, "
            SQL &= "	0.0, "
            SQL &= "	CASE WHEN isnull(Skupiny.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END, "
            SQL &= "	0.0, "
            SQL &= "        (Produkty.Cena_Nakupni + (Produkty.Cena_Nakupni / 100 * (CASE WHEN isnull(Skupiny.Price_MarzeLocked,0) = 0 THEN isnull(MarzeSortiment.Marze_Procenta,isnull(MarzePodskupina.Marze_Procenta,isnull(MarzeSkupina.Marze_Procenta,isnull(MarzeTopLevel.Marze_Procenta,0.0)))) ELSE isnull(MarzePevna.Marze_Procenta,0.0)  END)))  "
            ' Group cards are selected by ID_Level 1 and cost only. No supplier test is made here,
            ' unlike NavrhnoutPultovouCenuSkupiny, which keeps cards with no supplier or -1.
            SQL &= "FROM   (SELECT -1 as IDTempParent,  ID, ID_Parent, Cena_Nakupni FROM SKLAD_Produkty WHERE ID_Level=1 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0 ", "") & " AND isnull(Cena_Nakupni,0.0)>0.0) Produkty "
            SQL &= "	JOIN "
            ' Skupiny is inner-joined, so JenZamcenaMarze drops groups without a locked margin
            ' from the whole statement.
            SQL &= "	(SELECT ID, ID_Parent,ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina, Price_MarzeLocked FROM SKLAD_Produkty WHERE ID_Level=1 " & IIf(JenZamcenaMarze, " AND Price_MarzeLocked=1 ", "") & ") Skupiny "
            SQL &= "	ON Produkty.ID=Skupiny.ID "
            If IDImport > 0 Then
                ' The import list is matched on ID_Skupina against the card ID, once per group.
                SQL &= "                   Join (SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Skupina)  IMPORT_KartySkupin ON Skupiny.ID=IMPORT_KartySkupin.ID_Skupina "
            End If
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT -1 as IDTempParent, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=-1 AND ID_Skupina=-1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeTopLevel "
            SQL &= "	ON Produkty.IDTempParent = MarzeTopLevel.IDTempParent "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=1 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSkupina "
            ' The margin chain joins the card's own ID_Skupina, ID_Podskupina and ID_Sortiment,
            ' instead of walking the catalog tables from ID_Nazev as the single-group routine
            ' does.
            SQL &= "	ON MarzeSkupina.ID_Skupina = Skupiny.ID_Skupina "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=2 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzePodskupina "
            SQL &= "	ON MarzePodskupina.ID_Skupina =  Skupiny.ID_Podskupina "
            SQL &= "	LEFT JOIN  "
            SQL &= "	(SELECT  ID_Skupina, CASE WHEN Marze_Procenta =0.0 THEN NULL ELSE Marze_Procenta end as Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=3 AND ID_Kontakt=@IDDodavatel AND isnull(ID_Area,-1)=" & IDArea & ") MarzeSortiment "
            SQL &= "	ON MarzeSortiment.ID_Skupina =  Skupiny.ID_Sortiment  "
            SQL &= " LEFT JOIN  "
            ' As in the single-product routines, the locked margin is read into @Ceny before the
            ' DELETE below removes the row it comes from. The DELETE must stay after the INSERT.
            SQL &= "	(SELECT  Marze_Procenta, ID_Produkt FROM SKLAD_Produkty_Ceny with (nolock) WHERE  ID_Hladina=0 AND isnull(ID_Area,-1)=" & IDArea & ")  MarzePevna ON MarzePevna.ID_Produkt=Skupiny.ID "

            ' These filters use = without isnull, so -1 does not match a NULL column.
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   WHERE Skupiny.ID_Nazev=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   WHERE Skupiny.ID_Sortiment=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   WHERE Skupiny.ID_Podskupina=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   WHERE Skupiny.ID_Skupina=" & IDSkupinaProduktu & " "
                End Select
            End If
            SQL &= "DELETE 	SKLAD_Produkty_Ceny  "
            SQL &= "FROM	SKLAD_Produkty_Ceny "
            SQL &= "	JOIN "
            ' The DELETE's two card subqueries repeat the staging filters, JenZamcenaMarze
            ' included, so groups left out of staging keep their level 0 row.
            SQL &= "	(SELECT  ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Level=1 " & IIf(PrepsatZamcene = False, " AND isnull(Price_Locked,0)=0 ", "") & " AND isnull(Cena_Nakupni,0.0)>0.0) Produkty "
            SQL &= "	ON SKLAD_Produkty_Ceny.ID_Produkt=Produkty.ID "
            SQL &= "	JOIN "
            SQL &= "	(SELECT ID, ID_Parent,ID_Nazev, ID_Sortiment, ID_Podskupina, ID_Skupina FROM SKLAD_Produkty WHERE ID_Level=1 " & IIf(JenZamcenaMarze, " AND Price_MarzeLocked=1 ", "") & ") Skupiny "
            SQL &= "	ON Produkty.ID=Skupiny.ID "
            If IDImport > 0 Then
                SQL &= "                   Join (SELECT ID_Skupina FROM IMPORT_KartySkupin WHERE ID_Import=" & IDImport & " GROUP BY ID_Import, ID_Skupina)  IMPORT_KartySkupin ON Skupiny.ID=IMPORT_KartySkupin.ID_Skupina "
            End If
            SQL &= "WHERE	SKLAD_Produkty_Ceny.ID_Hladina=0  AND isnull(ID_Area,-1)=" & IDArea & " "
            If IDLevel <> NETCore.Produkty.Enums.UrovenSkladu._unknown Then
                Select Case IDLevel
                    Case NETCore.Produkty.Enums.UrovenSkladu.Nazev
                        SQL &= "   AND Skupiny.ID_Nazev=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        SQL &= "   AND Skupiny.ID_Sortiment=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        SQL &= "   AND Skupiny.ID_Podskupina=" & IDSkupinaProduktu & " "
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        SQL &= "   AND Skupiny.ID_Skupina=" & IDSkupinaProduktu & " "
                End Select
            End If
            SQL &= "DECLARE @CURMAXID int ; SET @CURMAXID= isnull((SELECT Max(ID) FROM SKLAD_Produkty_Ceny),0) "
            SQL &= "INSERT INTO SKLAD_Produkty_Ceny (ID  ,ID_PRodukt,ID_Hladina,Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni, ID_Area) "
            SQL &= "SELECT 	ID + @CURMAXID , IDProdukt, 0, Rabat_Procenta,Rabat_Castka,Marze_Procenta,Marze_Castka,Cena_Prodejni , " & IDArea & " "
            SQL &= "FROM	@Ceny "

            CMD = New SqlClient.SqlCommand(SQL, Database.Connection)
            CMD.CommandTimeout = 100000
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Base discount of one product for one price level. The search goes name, sortiment, subgroup,
    ''' group, supplier-wide, then the level's default in GLOBAL_CenoveHladiny. If nothing is found,
    ''' the result is 0; after an error, it is also 0.
    ''' </summary>
    Public Shared Function GetZakladniRabat(ByVal IDPodprodukt As Integer, ByVal IDHladina As Integer, ByVal IDArea As Integer) As Double
        ' Up to six queries run one after another, each reader and command closed before the next
        ' is opened.
        Try
            ' Level 0 is the counter price, which carries no discount.
            If IDHladina = 0 Then Return 0

            ' Discount rows are stored per supplier, so the product's own supplier decides which
            ' rows apply.
            Dim IDSkupina As Integer = Produkty.Produkt.IDSkupina(IDPodprodukt)
            Dim IDDodavatel As Integer = Produkty.Produkt.IDDodavatel(IDPodprodukt)
            ' The group's classification keys the four group-level lookups through its IDNazev,
            ' IDSortiment, IDPPodskupina and IDPSkupina fields.
            Dim ZS As Produkty.Skupina.ZarazeniSkupiny = Produkty.Skupina.Zarazeni(IDSkupina)
            Dim CMD As New SqlClient.SqlCommand
            Dim RS As SqlClient.SqlDataReader
            Dim OUT As Double = 0

            ' LEVEL NAZVU
            CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Skupina_Typ=" & 4 & " AND ID_Skupina=" & ZS.IDNazev & " AND ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            ' RS.Read reads only the first row; if several rows match, the one the server returns
            ' first is used.
            RS = CMD.ExecuteReader
            ' A row found at this level is returned even when its percentage is 0. Only a missing
            ' row moves the search one level up.
            If RS.Read Then
                OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                Database.Close(RS, CMD)
                Return OUT
            Else
                Database.Close(RS, CMD)
            End If


            ' LEVEL SORTIMENTU
            CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Skupina_Typ=" & 3 & " AND ID_Skupina=" & ZS.IDSortiment & " AND ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            RS = CMD.ExecuteReader
            If RS.Read Then
                OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                Database.Close(RS, CMD)
            Else
                Database.Close(RS, CMD)

                ' LEVEL Podskupiny
                CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Skupina_Typ=" & 2 & " AND ID_Skupina=" & ZS.IDPPodskupina & " AND ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                RS = CMD.ExecuteReader
                If RS.Read Then
                    OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                    Database.Close(RS, CMD)
                Else
                    Database.Close(RS, CMD)


                    ' LEVEL Skupiny
                    CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Ceny with (nolock) WHERE ID_Skupina_Typ=" & 1 & " AND ID_Skupina=" & ZS.IDPSkupina & " AND ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                    RS = CMD.ExecuteReader
                    If RS.Read Then
                        OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                        Database.Close(RS, CMD)
                    Else
                        Database.Close(RS, CMD)

                        ' LEVEL KONTAKTU
                        CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM SYSTEM_Kontakty_Ceny  with (nolock) WHERE ID_Skupina_Typ=" & -1 & " AND ID_Skupina=-1 AND ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                        RS = CMD.ExecuteReader
                        If RS.Read Then
                            OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                            Database.Close(RS, CMD)
                        Else
                            Database.Close(RS, CMD)

                            ' LEVEL Glob Zakl rabat
                            CMD = New SqlClient.SqlCommand("SELECT Rabat_Procenta FROM GLOBAL_CenoveHladiny with (nolock) WHERE ID=" & IDHladina, Connection)
                            RS = CMD.ExecuteReader
                            If RS.Read Then
                                OUT = Database.cSysnum(RS("Rabat_Procenta") & "")
                                Database.Close(RS, CMD)
                            Else
                                Database.Close(RS, CMD)
                            End If
                        End If
                    End If

                End If
            End If


            Return OUT
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Returning 0 after an error makes a caller such as NavrhnoutCenyProduktu set the
            ' level price equal to the counter price.
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Base discount for a supplier and a hierarchy node rather than a product. A percentage of 0
    ''' at any level falls back to the level above it.
    ''' </summary>
    Public Shared Function GetZakladniRabat(ByVal IDDodavatel As Integer, ByVal IDHladina As Integer, ByVal IDSkupina As Integer, ByVal IDSkupinaTyp As NETCore.Produkty.Enums.UrovenSkladu, ByVal IDArea As Integer) As Double
        Try
            If IDHladina = 0 Then Return 0
            Dim SQL As String
            SQL = ""
            ' Each hierarchy level is extended with a '<není zařazeno>' row with ID -1, so nodes
            ' without an assignment can be addressed by -1.
            SQL &= "SELECT      Dodavatel.ID as ID_Top, " & _
                      "           Skupiny.ID as ID_Skupina, " & _
                      "           PodSkupiny.ID as ID_Podskupina, " & _
                      "           Sortimenty.ID as ID_Sortiment, " & _
                      "           CenyDodavatel.Rabat_Procenta as Rabat_Procenta_Dodavatel, " & _
                      "           CenySkupiny.Rabat_Procenta as Rabat_Procenta_Skupina , 	" & _
                      "        CenyPodskupiny.Rabat_Procenta as Rabat_Procenta_Podskupina, " & _
                      "           CenySortimenty.Rabat_Procenta as Rabat_Procenta_Sortiment  " & _
                      "FROM       (SELECT -1 as ID, -1 as ID_Skupina, 'Dodavatel' as Nazev) Dodavatel " & _
                      "           LEFT JOIN 		    (SELECT ID,-1 as ID_Parent,Nazev, ID_Level FROM SKLAD_CIS_Produktoveskupiny with (nolock) UNION SELECT -1 as ID,-1 as ID_Parent,'<není zařazeno>' as Nazev, 1 as ID_Level) Skupiny  		    ON Dodavatel.ID=Skupiny.ID_Parent " & _
                      "           LEFT JOIN 		    (SELECT ID,ID_Parent,Nazev, ID_Level FROM SKLAD_CIS_Produktoveskupiny with (nolock) UNION SELECT -1 as ID,-1 as ID_Parent,'<není zařazeno>' as Nazev, 2 as ID_Level) Podskupiny 		    ON Skupiny.ID=Podskupiny.ID_Parent " & _
                      "           LEFT JOIN 		    (SELECT ID,ID_Skupina ,Nazev FROM SKLAD_CIS_Sortimenty with (nolock) UNION SELECT  -1 as ID,-1 as ID_Skupina,'<není zařazeno>' as Nazev ) Sortimenty        	ON Podskupiny.ID=Sortimenty.ID_Skupina " & _
                        "           LEFT OUTER JOIN  " & _
                        "             (SELECT * from SYSTEM_Kontakty_Ceny with (nolock) WHERE  ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & " AND ID_Skupina_Typ=-1 AND isnull(ID_Area,-1)=" & IDArea & ") CenyDodavatel 	        ON Dodavatel.ID=CenyDodavatel.ID_Skupina 	        LEFT OUTER JOIN  " & _
                        "             (SELECT * from SYSTEM_Kontakty_Ceny with (nolock) WHERE  ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & " AND ID_Skupina_Typ=1 AND isnull(ID_Area,-1)=" & IDArea & ") CenySkupiny 	        ON Skupiny.ID=CenySkupiny.ID_Skupina     	    LEFT OUTER JOIN  " & _
                        "             (SELECT * from SYSTEM_Kontakty_Ceny with (nolock) WHERE  ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & " AND ID_Skupina_Typ=2 AND isnull(ID_Area,-1)=" & IDArea & ") CenyPodSkupiny 	        ON Podskupiny.ID=CenyPodskupiny.ID_Skupina     	    LEFT OUTER JOIN  " & _
                        "             (SELECT * from SYSTEM_Kontakty_Ceny with (nolock) WHERE  ID_Hladina=" & IDHladina & " AND ID_Kontakt=" & IDDodavatel & " AND ID_Skupina_Typ=3  AND isnull(ID_Area,-1)=" & IDArea & ") CenySortimenty 	        ON Sortimenty.ID=CenySortimenty.ID_Skupina "
            ' ID_Top is always -1, so with _unknown only IDSkupina -1 finds a row. That row
            ' carries the supplier-wide discount.
            Select Case IDSkupinaTyp
                Case NETCore.Produkty.Enums.UrovenSkladu._unknown
                    SQL = "SELECT * from (" & SQL & ") DTBL where ID_Top=" & IDSkupina & " "
                Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                    ' Every tree row below the given group qualifies; their group and supplier
                    ' discounts are the same, and only the first row is read.
                    SQL = "SELECT * from (" & SQL & ") DTBL where ID_Skupina=" & IDSkupina & " "
                Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                    SQL = "SELECT * from (" & SQL & ") DTBL where ID_Podskupina=" & IDSkupina & " "
                Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                    SQL = "SELECT * from (" & SQL & ") DTBL where ID_Sortiment=" & IDSkupina & " "
            End Select
            Dim CMD As New SqlClient.SqlCommand(SQL, Database.Connection)
            ' For an IDSkupinaTyp with no Case above, such as Nazev, the tree is not filtered, and
            ' the Select below has no Case for it either, so the function returns its default 0.
            Dim RS As SqlClient.SqlDataReader = CMD.ExecuteReader
            ' Only the first matching row is read.
            If RS.Read Then
                Select Case IDSkupinaTyp
                    Case NETCore.Produkty.Enums.UrovenSkladu._unknown
                        GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Dodavatel") & "")
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaSkupina
                        ' Here a percentage of 0 counts as unset and the next level up is used.
                        ' The per-product overload instead returns any row it finds, including 0.
                        If Not Database.cSysnum(RS("Rabat_Procenta_Skupina") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Skupina") & "")
                        Else
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Dodavatel") & "")
                        End If
                    Case NETCore.Produkty.Enums.UrovenSkladu.ProduktovaPodskupina
                        ' Example: subgroup 0 and group 6 give 6; with group 0 as well, the
                        ' supplier-wide value is used.
                        If Not Database.cSysnum(RS("Rabat_Procenta_Podskupina") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Podskupina") & "")
                        ElseIf Not Database.cSysnum(RS("Rabat_Procenta_Skupina") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Skupina") & "")
                        Else
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Dodavatel") & "")
                        End If
                    Case NETCore.Produkty.Enums.UrovenSkladu.Sortiment
                        ' The sortiment falls back through subgroup and group to the supplier-wide
                        ' value, skipping each level whose percentage is 0.
                        If Not Database.cSysnum(RS("Rabat_Procenta_Sortiment") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Sortiment") & "")
                        ElseIf Not Database.cSysnum(RS("Rabat_Procenta_Podskupina") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Podskupina") & "")
                        ElseIf Not Database.cSysnum(RS("Rabat_Procenta_Skupina") & "") = 0 Then
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Skupina") & "")
                        Else
                            GetZakladniRabat = Database.cSysnum(RS("Rabat_Procenta_Dodavatel") & "")
                        End If
                End Select
            Else
                ' No node matched the given ID.
                GetZakladniRabat = 0
            End If
            ' Reached only without error; the Catch returns 0 instead.
            Database.Close(RS, CMD)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Margin of a group for a supplier and area. The search goes name, sortiment, subgroup, group,
    ''' then the supplier-wide entry. Without any entry, the result is 0.
    ''' </summary>
    Public Shared Function GetMarze(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer, ByVal IDArea As Integer) As Double
        Try
            ' Unlike GetZakladniRabat, the group ID is passed in directly and not looked up from a
            ' product.
            Dim ZS As Produkty.Skupina.ZarazeniSkupiny = Produkty.Skupina.Zarazeni(IDSkupina)
            Dim CMD As New SqlClient.SqlCommand
            Dim RS As SqlClient.SqlDataReader
            Dim OUT As Double = 0

            ' LEVEL NAZVU
            CMD = New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 4 & " AND ID_Skupina=" & ZS.IDNazev & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            RS = CMD.ExecuteReader
            ' A stored margin of 0 is returned as it is. The SQL routines that propose counter
            ' prices turn 0 into NULL and take the next level instead.
            If RS.Read Then
                OUT = Database.cSysnum(RS("Marze_Procenta") & "")
                Database.Close(RS, CMD)
                Return OUT
            Else
                Database.Close(RS, CMD)
            End If


            ' LEVEL SORTIMENTU
            CMD = New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 3 & " AND ID_Skupina=" & ZS.IDSortiment & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            RS = CMD.ExecuteReader
            If RS.Read Then
                OUT = Database.cSysnum(RS("Marze_Procenta") & "")
                Database.Close(RS, CMD)
                Return OUT
            Else
                Database.Close(RS, CMD)


                ' LEVEL Podskupiny
                CMD = New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 2 & " AND ID_Skupina=" & ZS.IDPPodskupina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                RS = CMD.ExecuteReader
                If RS.Read Then
                    OUT = Database.cSysnum(RS("Marze_Procenta") & "")
                    Database.Close(RS, CMD)
                    Return OUT
                Else
                    Database.Close(RS, CMD)


                    ' LEVEL Skupiny
                    CMD = New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 1 & " AND ID_Skupina=" & ZS.IDPSkupina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                    RS = CMD.ExecuteReader
                    If RS.Read Then
                        OUT = Database.cSysnum(RS("Marze_Procenta") & "")
                        Database.Close(RS, CMD)
                        Return OUT
                    Else
                        Database.Close(RS, CMD)


                        ' LEVEL Top
                        CMD = New SqlClient.SqlCommand("SELECT Marze_Procenta FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & -1 & " AND ID_Skupina=-1 AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                        RS = CMD.ExecuteReader
                        If RS.Read Then
                            OUT = Database.cSysnum(RS("Marze_Procenta") & "")
                            Database.Close(RS, CMD)
                            Return OUT
                        Else
                            Database.Close(RS, CMD)


                        End If

                    End If
                End If
            End If

            ' None of the five levels had a row.
            Return 0
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Discount type of a group for a supplier and area, found by the same level order as GetMarze.
    ''' </summary>
    Public Shared Function GetTypSlevy(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer, ByVal IDArea As Integer) As TypSlevy
        Try
            ' Same classification lookup and level order as GetMarze, reading TypSlevy instead of
            ' the margin.
            Dim ZS As Produkty.Skupina.ZarazeniSkupiny = Produkty.Skupina.Zarazeni(IDSkupina)
            Dim CMD As New SqlClient.SqlCommand
            Dim RS As SqlClient.SqlDataReader
            ' If no level has a row, the Try block ends without a Return. Visual Basic then
            ' returns the default value of TypSlevy, its zero member.
            Dim OUT As TypSlevy


            ' LEVEL NAZVU
            CMD = New SqlClient.SqlCommand("SELECT TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 4 & " AND ID_Skupina=" & ZS.IDNazev & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            RS = CMD.ExecuteReader
            If RS.Read Then
                ' The column text is converted with Val and stored as TypSlevy.
                OUT = Val(RS("TypSlevy") & "")
                Database.Close(RS, CMD)
                Return OUT
            Else
                Database.Close(RS, CMD)
            End If

            ' LEVEL SORTIMENTU
            CMD = New SqlClient.SqlCommand("SELECT TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 3 & " AND ID_Skupina=" & ZS.IDSortiment & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
            RS = CMD.ExecuteReader
            If RS.Read Then
                OUT = Val(RS("TypSlevy") & "")
                Database.Close(RS, CMD)
                Return OUT
            Else
                Database.Close(RS, CMD)

                ' LEVEL Podskupiny
                CMD = New SqlClient.SqlCommand("SELECT TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 2 & " AND ID_Skupina=" & ZS.IDPPodskupina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                RS = CMD.ExecuteReader
                If RS.Read Then
                    OUT = Val(RS("TypSlevy") & "")
                    Database.Close(RS, CMD)
                    Return OUT
                Else
                    Database.Close(RS, CMD)


                    ' LEVEL Skupiny
                    CMD = New SqlClient.SqlCommand("SELECT TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & 1 & " AND ID_Skupina=" & ZS.IDPSkupina & " AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                    RS = CMD.ExecuteReader
                    If RS.Read Then
                        OUT = Val(RS("TypSlevy") & "")
                        Database.Close(RS, CMD)
                        Return OUT
                    Else
                        Database.Close(RS, CMD)


                        ' LEVEL Top
                        CMD = New SqlClient.SqlCommand("SELECT TypSlevy FROM SYSTEM_Kontakty_Ceny_Marze with (nolock) WHERE ID_Skupina_Typ=" & -1 & " AND ID_Skupina=-1 AND ID_Kontakt=" & IDDodavatel & "  AND isnull(ID_Area,-1)=" & IDArea, Connection)
                        RS = CMD.ExecuteReader
                        If RS.Read Then
                            OUT = Val(RS("TypSlevy") & "")
                            Database.Close(RS, CMD)
                            Return OUT
                        Else
                            Database.Close(RS, CMD)


                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

            ' After an error the standard type is returned.
            Return TypSlevy._Standardni
        End Try
    End Function
    ''' <summary>
    ''' Goes through supplier price list entries whose group has no card of this supplier yet,
    ''' calling Produkty.Produkt.GetID for each one. Progress is shown when Progress is True.
    ''' </summary>
    Public Shared Sub VytvoritKartyProduktu(ByVal IDDodavatel As Integer, ByVal Progress As Boolean)
        Try
            Dim CMD As SqlClient.SqlCommand
            Dim MaxCount, CurentCount As Integer
            MaxCount = 0
            CurentCount = 0
            ' Same query as the loop below, counted once to give the progress bar its total.
            CMD = New SqlClient.SqlCommand("SELECT Count(*) as CID FROM (SELECT SYSTEM_Kontakty_Cross.ID_Produkt as ID_Skupina, " & _
                    "       SYSTEM_Kontakty_Cenik.Cena FROM   (SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=" & IDDodavatel & ") SYSTEM_Kontakty_Cross " & _
                    "       JOIN " & _
                    "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=" & IDDodavatel & ") SYSTEM_Kontakty_Cenik " & _
                    "       ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod " & _
                    "        LEFT JOIN " & _
                    "        (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=" & IDDodavatel & ") Produkty         ON Produkty.ID_Parent=SYSTEM_Kontakty_Cross.ID_Produkt " & _
                    "WHERE  isnull(SYSTEM_Kontakty_Cross.ID_Produkt,-1) > 0 AND isnull(Produkty.ID,-1)=-1 ) DTBL ", Database.Connection)
            ' MaxCount counts every listed entry, while CurentCount below skips cards with locked
            ' prices, so the bar can end below its total.
            MaxCount = Val(CMD.ExecuteScalar & "")
            Database.Close(CMD)

            ' Entries are matched through the cross table by the supplier's foreign code. Only
            ' groups with an ID above 0 and no card of this supplier are listed.
            CMD = New SqlClient.SqlCommand("SELECT SYSTEM_Kontakty_Cross.ID_Produkt as ID_Skupina, " & _
                    "       SYSTEM_Kontakty_Cenik.Cena FROM   (SELECT * FROM SYSTEM_Kontakty_Cross WHERE ID_Kontakt=" & IDDodavatel & ") SYSTEM_Kontakty_Cross " & _
                    "       JOIN " & _
                    "       (SELECT * FROM SYSTEM_Kontakty_Cenik WHERE ID_Kontakt=" & IDDodavatel & ") SYSTEM_Kontakty_Cenik " & _
                    "       ON SYSTEM_Kontakty_Cenik.Cizi_Kod=SYSTEM_Kontakty_Cross.Cizi_Kod " & _
                    "        LEFT JOIN " & _
                    "        (SELECT ID, ID_Parent FROM SKLAD_Produkty WHERE ID_Dodavatel=" & IDDodavatel & ") Produkty         ON Produkty.ID_Parent=SYSTEM_Kontakty_Cross.ID_Produkt " & _
                    "WHERE  isnull(SYSTEM_Kontakty_Cross.ID_Produkt,-1) > 0 AND isnull(Produkty.ID,-1)=-1 ", Database.Connection)
            ' The reader stays open while GetID and Price_LockedCen run for each entry.
            Dim RS As SqlClient.SqlDataReader = CMD.ExecuteReader


            Dim Cena As Double
            Dim IDSkupina As Integer
            Dim ID As Integer
            Do While RS.Read
                Cena = Database.cSysnum(RS("Cena") & "")
                ' The WHERE keeps ID_Skupina above 0, so the column is never NULL here.
                IDSkupina = Val(RS("ID_Skupina"))

                ' GetID gets the group, the supplier and True; the ID it returns is used only for
                ' the lock check below.
                ID = Produkty.Produkt.GetID(IDSkupina, IDDodavatel, True)
                ' Cards with locked prices are not counted in the progress.
                If Not Produkty.Produkt.Price_LockedCen(ID) Then

                    CurentCount += 1
                    ' CancelPRC starts False for each item and is read right after the progress
                    ' call.
                    Dim CancelPRC As Boolean = False
                    ' With Progress False no progress call is made, CancelPRC stays False, and the
                    ' loop runs to the end.
                    If Progress Then MainForm.GetNew.RaiseProgress(MaxCount, CurentCount, Translator.LocalizedStringByKey("<LS:883#>"), CancelPRC, True)
                    ' Cancelling from the progress dialog ends the loop. Items already processed
                    ' stay as they are.
                    If CancelPRC Then Exit Do

                End If
            Loop

            ' Exit Do on cancel also lands here, so the reader and command are closed.
            Database.Close(RS, CMD)


        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._TextInfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        ' Outside the Try, so when Progress is True the bar is reset after success, cancel or
        ' error.
        If Progress Then MainForm.GetNew.RaiseProgress()

    End Sub

End Class
End Namespace
