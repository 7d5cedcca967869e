' Tests of 003 Core's documents and orders (helper c15): issued documents with their totals and
' rounding line, copying chosen items, the storno state, finishing a supplier order, and the stock
' effect of a received document, through Core's own classes against the SQL Server stand-in
' (env IXLEZA_SQL, IXLEZA_SQL_DB; login IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa).
' The partner, product group and product rows they need are written with plain SQL first.
Imports Xunit
Imports Core
Imports Core.NETCore

Namespace Tests

    Public Class DocumentsTests

        Private Shared ReadOnly Lock As New Object
        Private Shared Connected As Boolean = False

        Private Shared Sub Connect()
            SyncLock Lock
                If Connected Then Return
                Dim Server As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
                Dim Db As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA")
                Dim User As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_USER"), "sa")
                Dim Pwd As String = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_PWD"), "sa")
                Dim cf As New Core.DBConnector.DBConnector.ConnectFile
                cf.DBServerName = Server
                cf.DBDatabaseName = Db
                cf.DBUserName = User
                cf.DBUserPwd = Pwd
                Dim Ado As New ADODB.Connection
                Ado.Open("Provider=SQLOLEDB;Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & User & ";Password=" & Pwd)
                CurrentConnection.mdCurrent.SetConnection(Ado, cf)
                ' A supervisor passes every right check, as the seeded admin does at login.
                CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 1, 1, "admin", "admin", True, "", 0, 10, Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Console, New Collection)
                Connected = True
            End SyncLock
        End Sub

        Private Shared Function Scalar(ByVal Sql As String) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                Return cmd.ExecuteScalar()
            Finally
                Database.Close(cmd)
            End Try
        End Function

        Private Shared Sub Execute(ByVal Sql As String)
            Dim cmd As New SqlClient.SqlCommand(Sql, Database.Connection)
            Try
                cmd.ExecuteNonQuery()
            Finally
                Database.Close(cmd)
            End Try
        End Sub

        ''' <summary>A domestic partner (VAT payer) of its own.</summary>
        Private Shared Function NewPartner() As Integer
            Dim ID As Integer = Database.NewID("SYSTEM_Kontakty")
            Execute("UPDATE SYSTEM_Kontakty SET NazevFirmy='Test " & ID & "', Ulice='Dlouhá 1', Mesto='Praha', PSC='11000', ICO='" & (10000000 + ID) & "', PlatceDPH=1, VychoziFormaUhrady=2 WHERE ID=" & ID)
            Return ID
        End Function

        ''' <summary>An issued invoice with two goods lines: 2 x 100.00 and 1 x 50.40, 21 % VAT.</summary>
        Private Shared Function InvoiceWithTwoItems(ByVal IDPartner As Integer, ByRef Item1 As Integer, ByRef Item2 As Integer) As Integer
            Dim Doc As Integer = Doklady.Vydane.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDPartner, IDPartner, False, "T-" & IDPartner)
            Item1 = Doklady.Vydane.Polozka.CreateItem(Doc, -1, -1, -1, 2, "", 0, 100.0, 100.0, 0, Zpracovat:=False)
            Item2 = Doklady.Vydane.Polozka.CreateItem(Doc, -1, -1, -1, 1, "", 0, 50.4, 50.4, 0, Zpracovat:=False)
            Core.Doklady.Doklad.PrepocetDokladu(Doc)
            Return Doc
        End Function

        <Fact>
        Public Sub IssuedInvoiceHasTheTotalsOfItsTwoItems()
            Connect()
            Dim i1, i2 As Integer
            Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            Assert.True(Doc > 0)
            Assert.Equal(2, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND isnull(Je_Zaokrouhleni,0)=0")))
            Dim Lines As Double = CDbl(Scalar("SELECT sum(Cena_Celkem_PoSleve) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND isnull(Je_Zaokrouhleni,0)=0"))
            Assert.Equal(250.4, Lines, 2)
            ' The rounding line (if any) makes up the difference to the rounded document total.
            Dim Rounding As Double = CDbl(Scalar("SELECT isnull(sum(Cena_Celkem_PoSleve),0) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc & " AND Je_Zaokrouhleni=1"))
            Dim Total As Double = CDbl(Scalar("SELECT isnull(Castka_Celkem,0) FROM DOKLADY WHERE ID=" & Doc))
            Dim Vat As Double = CDbl(Scalar("SELECT isnull(sum(Cena_Celkem_DPH),0) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Doc))
            Assert.Equal(Lines + Rounding + Vat, Total, 2)
        End Sub

        <Fact>
        Public Sub CopyTakesOnlyTheChosenItems()
            Connect()
            Dim IDPartner As Integer = NewPartner()
            Dim i1, i2 As Integer
            Dim Source As Integer = InvoiceWithTwoItems(IDPartner, i1, i2)
            Dim Target As Integer = Doklady.Vydane.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDPartner, IDPartner, False, "T-C" & IDPartner)
            Assert.True(Doklady.Vydane.Polozka.CopyItemOut(i2, Target, False, 0) > 0)
            Assert.Equal(1, CInt(Scalar("SELECT count(*) FROM DOKLADY_Polozky WHERE ID_Doklad=" & Target & " AND isnull(Je_Zaokrouhleni,0)=0")))
            Assert.Equal(50.4, CDbl(Scalar("SELECT Cena_MJ FROM DOKLADY_Polozky WHERE ID_Doklad=" & Target & " AND isnull(Je_Zaokrouhleni,0)=0")), 2)
        End Sub

        <Fact>
        Public Sub StornoMarksTheCancellingDocument()
            Connect()
            Dim IDPartner As Integer = NewPartner()
            Dim i1, i2 As Integer
            Dim Source As Integer = InvoiceWithTwoItems(IDPartner, i1, i2)
            Dim Storno As Integer = Doklady.Vydane.Doklad.Create(Core.Doklady.Enums.Druhy.Faktura, IDPartner, IDPartner, True, "T-" & IDPartner & "-S")
            Doklady.Vydane.Polozka.CopyItemOut(i1, Storno, True, 0)
            Doklady.Vydane.Doklad.StornoDocument_IDOrigin(Storno) = Source
            Assert.True(Doklady.Vydane.Doklad.StornoDocument(Storno))
            Assert.False(Doklady.Vydane.Doklad.StornoDocument(Source))
            ' A negated copy turns the quantity and price negative.
            Assert.True(CDbl(Scalar("SELECT Cena_Celkem_PoSleve FROM DOKLADY_Polozky WHERE ID_Doklad=" & Storno & " AND isnull(Je_Zaokrouhleni,0)=0")) < 0)
        End Sub

        <Fact>
        Public Sub FinishedSupplierOrderGetsItsNumberAndAnEmptyOneIsDropped()
            Connect()
            Dim IDDodavatel As Integer = NewPartner()
            Dim Order As Integer = Objednavky.Dodavatele.Objednavka.Create(IDDodavatel, 1, 1, 1, 1.0, "TEST")
            Dim IDSkupina As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, Kod_Zbozi='G" & IDSkupina & "', Nazev_2='Skupina " & IDSkupina & "', ID_MJ_Zakladni=1 WHERE ID=" & IDSkupina)
            Assert.True(Objednavky.Dodavatele.Objednavka.CreateItem(IDDodavatel, Order, IDSkupina, -1, 3) > 0)
            Assert.True(Objednavky.Dodavatele.Objednavka.FinishOrder(Order, False))
            Assert.NotEqual("", CStr(Scalar("SELECT isnull(Cislo_Objednavky,'') FROM OBJEDNAVKY WHERE ID=" & Order)).Trim)
            ' The mistake the code checks for: finishing an order without lines deletes it.
            Dim Empty As Integer = Objednavky.Dodavatele.Objednavka.Create(IDDodavatel, 1, 1, 1, 1.0, "TEST")
            Assert.False(Objednavky.Dodavatele.Objednavka.FinishOrder(Empty, False))
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM OBJEDNAVKY WHERE ID=" & Empty)))
        End Sub

        <Fact>
        Public Sub LockingALevelSignsItAndTheLevelsBelow()
            Connect()
            Dim i1, i2 As Integer
            Dim Doc As Integer = InvoiceWithTwoItems(NewPartner(), i1, i2)
            Dim ctl As New Core.ctlLevelLock
            ctl.Init(Doc)
            ' Lock is what the level's "Lock" editor button runs.
            Dim LockLevel = GetType(Core.ctlLevelLock).GetMethod("Lock", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(CBool(LockLevel.Invoke(ctl, New Object() {Doklady.LevelLock.LevelLockLevels.LEVEL2})))
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL1))
            Assert.True(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL2))
            Assert.False(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL3))
            Assert.Equal(1, CInt(Scalar("SELECT Podpis_LEVEL2_IDUzivatel FROM DOKLADY WHERE ID=" & Doc)))
            ' A handler that cancels OnLock leaves the level unsigned.
            AddHandler ctl.OnLock, Sub(Level As Doklady.LevelLock.LevelLockLevels, ByRef Cancel As Boolean) Cancel = True
            LockLevel.Invoke(ctl, New Object() {Doklady.LevelLock.LevelLockLevels.LEVEL3})
            Assert.False(Doklady.LevelLock.LockState(Doc, Doklady.LevelLock.LevelLockLevels.LEVEL3))
        End Sub

        <Fact>
        Public Sub ReceivedDocumentLinesWaitForStockUntilTaken()
            Connect()
            Dim IDDodavatel As Integer = NewPartner()
            Dim IDSkupina As Integer = Database.NewID("SKLAD_Produkty")
            Execute("UPDATE SKLAD_Produkty SET ID_Level=1, Kod_Zbozi='R" & IDSkupina & "', Nazev_2='Skupina " & IDSkupina & "', ID_MJ_Zakladni=1 WHERE ID=" & IDSkupina)
            ' The supplier's product is made under the group on first use and found again after.
            Dim IDProdukt As Integer = Produkty.Produkt.GetID(IDSkupina, IDDodavatel, True)
            Assert.True(IDProdukt > 0)
            Assert.Equal(IDProdukt, Produkty.Produkt.GetID(IDSkupina, IDDodavatel, False))
            Assert.Equal(IDSkupina, Produkty.Produkt.IDSkupina(IDProdukt))
            ' A received invoice with two goods lines to take into stock.
            Dim Doc As Integer = Database.NewID("DOKLADY")
            Execute("UPDATE DOKLADY SET ID_TypDokladu=1, ID_DruhDokladu=1, ID_Kontakt=" & IDDodavatel & ", Cislo_Dokladu='P-" & Doc & "' WHERE ID=" & Doc)
            For Each Mnozstvi As Integer In {4, 6}
                Dim IDPolozka As Integer = Database.NewID("DOKLADY_Polozky")
                Execute("UPDATE DOKLADY_Polozky SET ID_Doklad=" & Doc & ", ID_Produkt=" & IDProdukt & ", ID_Typ=1, Mnozstvi_Prijem=" & Mnozstvi & ", Cena_MJ=10, PrijmoutNaSklad=1, PrijmutoNaSklad=0 WHERE ID=" & IDPolozka)
            Next
            Dim Polozky = Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
            Assert.True(Doklady.Prijate.Doklad.MaPolozky(Doc, Polozky))
            Assert.True(Doklady.Prijate.Doklad.MaPolozkykNaskladneni(Doc, Polozky))
            ' Once every line is marked as taken into stock, nothing is left to take.
            Execute("UPDATE DOKLADY_Polozky SET PrijmutoNaSklad=1 WHERE ID_Doklad=" & Doc)
            Assert.False(Doklady.Prijate.Doklad.MaPolozkykNaskladneni(Doc, Polozky))
        End Sub

    End Class

End Namespace
