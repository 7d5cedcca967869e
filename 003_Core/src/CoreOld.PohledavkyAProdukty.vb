Imports ADODB
Imports System.Data.SqlClient

Partial Public Class CoreOld



#Region "Doklady"

    ReadOnly Property DOKLADY_ZpusobPlatby(ByVal FormaUhrady As Core.Enums.FormyUhrady, ByVal IDDopravniSluzba As Integer) As Integer
        Get
            ' Builds its SQL from the given IDs and reads one value from DOPRAVA_Prevodnik. An
            ' empty result becomes an empty string, so Val gives 0 and the fallback below applies.
            Dim cmd As New SqlCommand("SELECT ID_ZpusobUhrady from DOPRAVA_Prevodnik WHERE          ID_DopravniSluzba=" & IDDopravniSluzba & " AND                ID_FormaUhrady=" & CInt(FormaUhrady), NETCore.Database.Connection)
            Dim IDZpusobUhrady As Integer = Val(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)

            ' When there is no mapping row, or the mapped value is 0, Uhrada_Hotove falls back to
            ' 1 and Uhrada_Prevodem to 2. Any other FormaUhrady value returns 0.
            If IDZpusobUhrady = 0 Then
                Select Case FormaUhrady
                    Case Core.Enums.FormyUhrady.Uhrada_Hotove
                        Return 1
                    Case Core.Enums.FormyUhrady.Uhrada_Prevodem
                        Return 2
                End Select
            End If

            Return IDZpusobUhrady
        End Get
    End Property

    ''' <summary>
    ''' Sums the items of one document per ID_Typ and classifies the document by which of the four
    ''' totals are nonzero. ID_Typ values other than 1 to 4 are read but ignored.
    ''' </summary>
    Function DOKLADY_GetZarazeniDokladu(ByVal IDDoklad As Integer) As enums_ZarazeniDokladu
        Dim rst As New Recordset
        Dim s2 As String

        s2 = "SELECT     ID_Doklad,            ID_Typ,             SUM(Cena_Celkem) AS Castka  " & _
        "FROM       dbo.DOKLADY_Polozky " & _
        "WHERE      ID_Doklad=" & IDDoklad & " " & _
        "GROUP BY   ID_Doklad,             ID_Typ              "

        rst.Open(s2, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Dim Castka_Zbozi As Double = 0
        Dim Castka_Sluzby As Double = 0
        Dim Castka_Majetek As Double = 0
        Dim Castka_Spotreba As Double = 0

        Do Until rst.EOF

            Select Case Val(rst.Fields("ID_Typ").Value & "")
                Case 1
                    ' The query gives one row per type, holding that type's total.
                    Castka_Zbozi = NETCore.Database.cSysnum(rst.Fields("Castka").Value & "")
                Case 2
                    Castka_Sluzby = NETCore.Database.cSysnum(rst.Fields("Castka").Value & "")
                Case 3
                    Castka_Majetek = NETCore.Database.cSysnum(rst.Fields("Castka").Value & "")
                Case 4
                    Castka_Spotreba = NETCore.Database.cSysnum(rst.Fields("Castka").Value & "")
            End Select

            rst.MoveNext()

        Loop

        rst.Close()
        rst = Nothing

        ' A category is returned only when its total is positive and the other three are exactly
        ' zero. For example, goods 100 with services -5 fails the first test because services is
        ' not 0, and then matches the mixed branch. If no total is positive, for instance no items
        ' or only negative sums, no branch returns and the enum's zero value comes back.
        If Castka_Zbozi > 0 And Castka_Sluzby = 0 And Castka_Majetek = 0 And Castka_Spotreba = 0 Then
            Return enums_ZarazeniDokladu.zbozi
        ElseIf Castka_Zbozi = 0 And Castka_Sluzby > 0 And Castka_Majetek = 0 And Castka_Spotreba = 0 Then
            Return enums_ZarazeniDokladu.sluzba
        ElseIf Castka_Zbozi = 0 And Castka_Sluzby = 0 And Castka_Majetek > 0 And Castka_Spotreba = 0 Then
            Return enums_ZarazeniDokladu.majetek
        ElseIf Castka_Zbozi = 0 And Castka_Sluzby = 0 And Castka_Majetek = 0 And Castka_Spotreba > 0 Then
            Return enums_ZarazeniDokladu.spotreba
        ElseIf Castka_Zbozi > 0 Or Castka_Sluzby > 0 Or Castka_Majetek > 0 Or Castka_Spotreba > 0 Then
            Return enums_ZarazeniDokladu.smiseny_obsah
        End If
    End Function


    ''' <summary>
    ''' Passes the preselection both in Tag and through Nacist, then reads the answer back from Tag.
    ''' If the form leaves Tag alone, OK returns the preselected value. Any other dialog result
    ''' gives -1.
    ''' </summary>
    Function DOKLADY_Show_VolbaTypuDokladu(Optional ByVal selected As Integer = -1) As Integer
        Dim fm As New FrmVolbaTypuDokladu
        fm.Tag = selected


        fm.Nacist(selected)

        If fm.ShowDialog = DialogResult.OK Then
            Return Val(fm.Tag)
        Else
            Return -1
        End If
    End Function


#End Region

#Region "Pohledavky"


    ''' <summary>
    ''' Adds the next automated resolution step for a document that is not marked Uhrazeno, when one
    ''' is due. Without a return on those paths, the result is Integer's default 0. Otherwise it is
    ''' whatever AddReseniBaliku returns.
    ''' </summary>
    Function POHLEDAVKY_PrehodnotitReseniBaliku(ByVal IDBalik As Integer) As Integer
        If NETCore.Doklady.UniversalController.CASTKA(IDBalik).Uhrada <> NETCore.Doklady.UniversalController.StavDokladu.Uhrazeno Then
            Dim s As Integer = MdCore.df.POHLEDAVKY_GetDalsiReseniBaliku(IDBalik)
            ' -1 from GetDalsiReseniBaliku means nothing is due, or no later step exists, so
            ' nothing is written.
            If s <> -1 Then
                Return MdCore.df.POHLEDAVKY_AddReseniBaliku(IDBalik, s)
            End If
        End If
    End Function


    ''' <summary>
    ''' Fills in the DOKLADY_Pohledavky_Reseni row whose ID comes from NetCore.Database.NewID. The
    ''' row must already exist for the select to find it. If it doesn't, nothing is written and the
    ''' function returns 0.
    ''' </summary>
    Function POHLEDAVKY_AddReseniBaliku(ByVal IDBalik As Integer, ByVal IDReseni As Integer, Optional ByVal Dohoda As Boolean = False, Optional IDDohoda As Integer = -1) As Integer
        Dim rst As New Recordset

        rst.Open("SELECT * from DOKLADY_Pohledavky_Reseni where ID=" & NETCore.Database.NewID("DOKLADY_Pohledavky_Reseni"), Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' The function's result is the ID of the row being filled, assigned before the fields
            ' are set.
            POHLEDAVKY_AddReseniBaliku = Val(rst.Fields("ID").Value & "")

            rst.Fields("Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime

            rst.Fields("Dohoda_Termin").Value = Nothing

            rst.Fields("ID_Reseni").Value = IDReseni

            rst.Fields("ID_Dohoda").Value = IDDohoda

            rst.Fields("Poznamka").Value = ""

            ' A fixed -2 is stored as the user for every row written here.
            rst.Fields("ID_Uzivatel").Value = -2

            rst.Fields("ID_Pohledavka").Value = IDBalik
            If Dohoda = True Then
                rst.Fields("Je_Dohoda").Value = 1
            Else
                rst.Fields("Je_Dohoda").Value = 0
            End If
            ' New steps always start with Je_Splneno = 0. Je_Dohoda is stored as 1 or 0 from the
            ' Boolean.
            rst.Fields("Je_Splneno").Value = 0
            rst.Update()
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Returns the trimmed Nazev for a resolution ID, or an empty string when the ID is not in
    ''' DOKLADY_Pohledavky_CIS_Reseni.
    ''' </summary>
    Function POHLEDAVKY_Reseni_GetNazev(ByVal IDReseni As Integer) As String
        Dim rst As New Recordset

        rst.Open("SELECT TOP 1 * from DOKLADY_Pohledavky_CIS_Reseni WHERE ID=" & IDReseni & " ", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            POHLEDAVKY_Reseni_GetNazev = Trim(rst.Fields("Nazev").Value & "")
        Else
            POHLEDAVKY_Reseni_GetNazev = ""
        End If

        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Decides whether the next step after a document's latest resolution is due. It uses the
    ''' creation date from DOKLADY, the newest DOKLADY_Pohledavky_Reseni row (highest ID), and the
    ''' wait rule of the following step. It returns that step's ID, or -1.
    ''' </summary>
    Function POHLEDAVKY_GetDalsiReseniBaliku(ByVal IDBalik As Integer) As Integer
        Dim IDReseni As Integer = -1
        Dim DatumPosledniAkce As Date = Nothing, DatumVytvoreni As Date = Nothing

        Dim Je_dohoda As Boolean = False
        Dim Dohoda_Termin As Date = Nothing

        Dim rst As New Recordset

        rst.Open("SELECT * from DOKLADY WHERE ID=" & IDBalik, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' A missing DOKLADY row leaves the creation date at Date's default, the earliest
            ' possible date.
            DatumVytvoreni = Core.DateTime.mdDateTime.DateTimeFromString(rst.Fields("Datum").Value & "")
        Else
            DatumVytvoreni = Nothing
        End If
        rst.Close()

        rst.Open("SELECT TOP 1 * from DOKLADY_Pohledavky_Reseni WHERE ID_Pohledavka=" & IDBalik & " ORDER BY ID Desc", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            IDReseni = Val(rst.Fields("ID_Reseni").Value & "")
            DatumPosledniAkce = Core.DateTime.mdDateTime.DateTimeFromString(rst.Fields("Datum").Value & "")

            If Val(rst.Fields("Je_Dohoda").Value & "") = 1 Then
                Je_dohoda = True
                Dohoda_Termin = Core.DateTime.mdDateTime.DateTimeFromString(rst.Fields("Dohoda_Termin").Value & "")
            Else
                Je_dohoda = False
                Dohoda_Termin = Nothing
            End If
        Else
            IDReseni = -1
            DatumPosledniAkce = Nothing
            Je_dohoda = False
            Dohoda_Termin = Nothing
        End If
        rst.Close()
        rst = Nothing

        Dim st As structure_PolozkaReseniPohledavky = POHLEDAVKY_GetNasledujiciReseni(IDReseni)

        Dim dt As Date = DatumPosledniAkce

        ' DateSerial carries an overflowing day into the next month. In a 30-day month, day 25
        ' plus 10 days becomes day 5 of the following month. For any other TypCekani, dt stays the
        ' date of the last action.
        Select Case st.TypCekani
            Case enums_TypCekaniReseniPohledavky.OdPredchoziAkce
                ' With no earlier resolution, DatumPosledniAkce is the earliest possible date. The
                ' computed date then lies far in the past, so the first step is due at once.
                dt = DateSerial(DatumPosledniAkce.Year, DatumPosledniAkce.Month, DatumPosledniAkce.Day + st.DobaCekani)
            Case enums_TypCekaniReseniPohledavky.OdVytvoreniBaliku
                dt = DateSerial(DatumVytvoreni.Year, DatumVytvoreni.Month, DatumVytvoreni.Day + st.DobaCekani)
        End Select

        ' An agreement overrides the computed wait. Its Dohoda_Termin alone decides when the next
        ' step is due.
        If Je_dohoda = True Then
            dt = Dohoda_Termin
        End If

        ' Only a date strictly before the server's current time counts as due. Even then the step
        ' is returned only while the document is not Uhrazeno. When no later step exists,
        ' st.IDReseni is itself -1.
        If dt < Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime Then
            If NETCore.Doklady.UniversalController.CASTKA(IDBalik).Uhrada <> NETCore.Doklady.UniversalController.StavDokladu.Uhrazeno Then
                Return st.IDReseni
            Else
                Return -1
            End If
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Steps in DOKLADY_Pohledavky_Automat are ordered by SortIndex. The next step is the row with
    ''' the smallest SortIndex greater than the current step's SortIndex.
    ''' </summary>
    Function POHLEDAVKY_GetNasledujiciReseni(ByVal IDReseni As Integer) As structure_PolozkaReseniPohledavky
        Dim s As Integer = 0

        Dim rst As New Recordset

        rst.Open("SELECT * from DOKLADY_Pohledavky_Automat where ID_Reseni=" & IDReseni, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            s = Val(rst.Fields("SortIndex").Value & "")
        Else
            ' An ID_Reseni that is not in the table, including -1, starts the search from
            ' SortIndex 0. This picks the first step whose SortIndex is positive.
            s = 0
        End If
        rst.Close()

        rst.Open("SELECT TOP 1 * from DOKLADY_Pohledavky_Automat where SortIndex>" & s & " ORDER BY SortIndex ", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            POHLEDAVKY_GetNasledujiciReseni.IDReseni = Val(rst.Fields("ID_Reseni").Value & "")
            POHLEDAVKY_GetNasledujiciReseni.DobaCekani = Val(rst.Fields("DobaCekani").Value & "")
            POHLEDAVKY_GetNasledujiciReseni.TypCekani = Val(rst.Fields("TypCekani").Value & "")
        Else
            ' With no later step, IDReseni and DobaCekani are set to -1. TypCekani keeps its
            ' default value.
            POHLEDAVKY_GetNasledujiciReseni.IDReseni = -1
            POHLEDAVKY_GetNasledujiciReseni.DobaCekani = -1
        End If
        rst.Close()
    End Function

    ''' <summary>
    ''' Opens the form for one contact, modeless when Dialog is False and modal otherwise.
    ''' </summary>
    Sub POHLEDAVKY_Info(ByVal IDKontakt As Integer, Optional Dialog As Boolean = True)
        Dim fm As New Frm_Pohledavky(IDKontakt)

        If Dialog = False Then
            fm.Show()
        ElseIf Dialog = True Then
            fm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' The total is the sum of the two counts, not a separate count of all rows.
    ''' </summary>
    Function POHLEDAVKY_InfoZakaznika(ByVal IDKontakt As Integer) As structure_POHLEDAVKY_InfoZakaznika
        POHLEDAVKY_InfoZakaznika.PocetBalikuNeVyresenych = internal_POHLEDAVKY_InfoZakaznika_PocetBalikuNeVyresenych(IDKontakt)

        POHLEDAVKY_InfoZakaznika.PocetBalikuVyresenych = internal_POHLEDAVKY_InfoZakaznika_PocetBalikuVyresenych(IDKontakt)

        ' Documents whose Je_Uhrazeno is neither 1 nor null/0 fall into neither count, so
        ' PocetBaliku can be lower than the number of ID_TypDokladu 6 rows for the contact.
        POHLEDAVKY_InfoZakaznika.PocetBaliku = POHLEDAVKY_InfoZakaznika.PocetBalikuVyresenych + POHLEDAVKY_InfoZakaznika.PocetBalikuNeVyresenych
    End Function

    ''' <summary>
    ''' Counts the contact's DOKLADY rows with ID_TypDokladu 6 and Je_Uhrazeno exactly 1.
    ''' </summary>
    Private Function internal_POHLEDAVKY_InfoZakaznika_PocetBalikuVyresenych(ByVal IDKontakt As Integer) As Integer
        Dim rst As New Recordset
        Dim s2 As String

        s2 = "SELECT     Count(ID) as CID " & _
        "FROM       DOKLADY " & _
        "WHERE      ID_TypDokladu=6 AND " & _
        "           ID_Kontakt=" & IDKontakt & " AND " & _
        "           Je_Uhrazeno=1 "

        rst.Open(s2, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            internal_POHLEDAVKY_InfoZakaznika_PocetBalikuVyresenych = Val(rst.Fields("CID").Value & "")
        Else
            internal_POHLEDAVKY_InfoZakaznika_PocetBalikuVyresenych = 0
        End If
        rst.Close()
        rst = Nothing
    End Function


    ''' <summary>
    ''' Counts the same rows where Je_Uhrazeno is 0 or null, with isnull mapping null to 0.
    ''' </summary>
    Private Function internal_POHLEDAVKY_InfoZakaznika_PocetBalikuNeVyresenych(ByVal IDKontakt As Integer) As Integer
        Dim rst As New Recordset
        Dim s2 As String

        s2 = "SELECT     Count(ID) as CID " & _
        "FROM       DOKLADY " & _
        "WHERE      ID_TypDokladu=6 AND " & _
        "           ID_Kontakt=" & IDKontakt & " AND " & _
        "           isnull(Je_Uhrazeno,0)=0 "

        rst.Open(s2, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            internal_POHLEDAVKY_InfoZakaznika_PocetBalikuNeVyresenych = Val(rst.Fields("CID").Value & "")
        Else
            internal_POHLEDAVKY_InfoZakaznika_PocetBalikuNeVyresenych = 0
        End If
        rst.Close()
        rst = Nothing
    End Function


#End Region

#Region "Príjmky"


    ''' <summary>
    ''' Returns ID_Dodavatel from DOKLADY_Prijemky, or -1 when the row is missing or any exception
    ''' is raised.
    ''' </summary>
    Function POHYB_GetIDKontakt(ByVal ID As Integer) As Integer
        Try
            POHYB_GetIDKontakt = -1

            Dim rst As New Recordset
            rst.Open("SELECT ID_Dodavatel from DOKLADY_Prijemky where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rst.EOF = False Then
                POHYB_GetIDKontakt = Val(rst.Fields("ID_Dodavatel").Value & "")
            Else
                POHYB_GetIDKontakt = -1
            End If
            rst.Close()
            rst = Nothing

        Catch

            POHYB_GetIDKontakt = -1

        End Try
    End Function

#End Region


#Region "Produkty"

    ''' <summary>
    ''' Opens the recordset read-only. It returns the trimmed Kod_Zbozi of exactly this product ID,
    ''' or an empty string when there is no such row.
    ''' </summary>
    Function PRODUKTY_GetSkladoveCislo(ByVal cProduktID As Integer) As String
        Dim rst As New Recordset
        rst.Open("SELECT * from SKLAD_Produkty where ID=" & cProduktID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        If rst.EOF = False Then
            Dim kod As String = Trim(rst.Fields("Kod_Zbozi").Value & "")
            rst.Close()
            Return kod
        End If
        rst.Close()
        Return ""
    End Function

    ''' <summary>
    ''' Combines the code of the product's IDSkupina with the supplier's abbreviation, separated by
    ''' a space. Code "A1" and abbreviation "XY" give "A1 XY". An empty abbreviation still leaves
    ''' the trailing space. Without a contact row, only the code is returned.
    ''' </summary>
    Function PRODUKTY_GetSkladoveCislo_seZkratkou(ByVal cProduktID As Integer) As String

        Dim rst As New Recordset

        Dim DodavatelID As Integer = NETCore.Produkty.Produkt.IDDodavatel(cProduktID)

        rst.Open("SELECT JeDodavatel_Zkratka from SYSTEM_Kontakty where ID=" & DodavatelID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        If rst.EOF = False Then

            PRODUKTY_GetSkladoveCislo_seZkratkou = MdCore.df.PRODUKTY_GetSkladoveCislo(NETCore.Produkty.Produkt.IDSkupina(cProduktID)) & " " & Trim(rst.Fields("JeDodavatel_Zkratka").Value & "")

        Else
            PRODUKTY_GetSkladoveCislo_seZkratkou = MdCore.df.PRODUKTY_GetSkladoveCislo(NETCore.Produkty.Produkt.IDSkupina(cProduktID))
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Reads ID_MJ_Zakladni from the IDSkupina row rather than from the given product ID, or
    ''' returns -1 when that row is missing.
    ''' </summary>
    Function PRODUKTY_GetIDMernaJednotka_Zakladni(ByVal ID_Produkt As Integer) As Integer
        Dim rst As New Recordset
        rst.Open("SELECT * from SKLAD_Produkty where ID=" & NETCore.Produkty.Produkt.IDSkupina(ID_Produkt), Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            PRODUKTY_GetIDMernaJednotka_Zakladni = Val(rst.Fields("ID_MJ_Zakladni").Value & "")
        Else
            PRODUKTY_GetIDMernaJednotka_Zakladni = -1
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Maps Je_Sluzba 1 to Sluzba and 2 to PodporaProdeje. Any other value, null, or a missing row
    ''' gives Produkt.
    ''' </summary>
    Function PRODUKTY_GetTypKarty(ByVal ID As Integer) As enums_TypProduktoveKarty
        Dim rst As New Recordset

        rst.Open("SELECT Je_Sluzba from SKLAD_Produkty where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            If Val(rst.Fields("Je_Sluzba").Value & "") = 1 Then
                PRODUKTY_GetTypKarty = enums_TypProduktoveKarty.Sluzba
            ElseIf Val(rst.Fields("Je_Sluzba").Value & "") = 2 Then
                PRODUKTY_GetTypKarty = enums_TypProduktoveKarty.PodporaProdeje
            Else
                PRODUKTY_GetTypKarty = enums_TypProduktoveKarty.Produkt
            End If
        Else
            PRODUKTY_GetTypKarty = enums_TypProduktoveKarty.Produkt
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Takes the supplier from NETCore.Produkty.Produkt.IDDodavatel and matches cross-reference
    ''' rows on the product's IDSkupina. Ordering by isnull(Is_True,0) descending reads a row with
    ''' Is_True 1 before rows with 0 or null. Only the first row is used.
    ''' </summary>
    Function PRODUKTY_GetCiziCislo(ByVal ID_Produkt As Integer) As structure_CiziCislo
        Dim IDDodavatel As Integer = NETCore.Produkty.Produkt.IDDodavatel(ID_Produkt)

        Dim rst As New Recordset

        rst.Open("SELECT * from SYSTEM_Kontakty_Cross WHERE      ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(ID_Produkt) & " AND            ID_Kontakt=" & IDDodavatel & " ORDER BY   isnull(Is_True,0) Desc ", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            PRODUKTY_GetCiziCislo.CiziKod = Trim(rst.Fields("Cizi_Kod").Value & "")
            PRODUKTY_GetCiziCislo.CiziNazev = Trim(rst.Fields("Cizi_Nazev").Value & "")
        Else
            PRODUKTY_GetCiziCislo.CiziKod = ""
            PRODUKTY_GetCiziCislo.CiziNazev = ""
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Same lookup for a caller-supplied supplier. Without isnull, SQL Server sorts null Is_True
    ''' values last in descending order, so rows with Is_True set still come first. Empty strings
    ''' are returned when no row matches.
    ''' </summary>
    Function PRODUKTY_GetCiziCislo(ByVal ID_Produkt As Integer, ByVal IDDodavatel As Integer) As structure_CiziCislo
        Dim rst As New Recordset

        rst.Open("SELECT * from SYSTEM_Kontakty_Cross WHERE      ID_Produkt=" & NETCore.Produkty.Produkt.IDSkupina(ID_Produkt) & " AND            ID_Kontakt=" & IDDodavatel & " ORDER BY   Is_True Desc", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            PRODUKTY_GetCiziCislo.CiziKod = Trim(rst.Fields("Cizi_Kod").Value & "")
            PRODUKTY_GetCiziCislo.CiziNazev = Trim(rst.Fields("Cizi_Nazev").Value & "")
        Else
            PRODUKTY_GetCiziCislo.CiziKod = ""
            PRODUKTY_GetCiziCislo.CiziNazev = ""
        End If
        rst.Close()
        rst = Nothing
    End Function


    ''' <summary>
    ''' Only ID_Level 2 counts as not top level. Any other value, including null, which Val reads as
    ''' 0, counts as top level. A missing product returns False.
    ''' </summary>
    Function PRODUKTY_IsTopLevelProduct(ByVal IDProdukt As Integer) As Boolean
        Dim rst As New Recordset

        rst.Open("SELECT * from SKLAD_Produkty where ID=" & IDProdukt, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            If Val(rst.Fields("ID_Level").Value & "") = 2 Then
                PRODUKTY_IsTopLevelProduct = False
            Else
                PRODUKTY_IsTopLevelProduct = True
            End If
        Else
            PRODUKTY_IsTopLevelProduct = False
        End If
        rst.Close()
        rst = Nothing
    End Function


#End Region

End Class
