' Builds the content of one receipt for the FM520 fiscal module from a document stored in SQL
' Server. GetParagonObsah_FM520 runs five queries in a fixed order over the shared
' Core.NETCore.Database.Connection: the DOKLADY header, then the DOKLADY_DPH summary rows for the
' basic rate, the reduced rate and rate 0, and finally the item lines. Header and summary values
' go into a _ParagonInfo, which is handed to a new ObsahDokladu_FM520 before the item lines are
' added to it one by one. Each reader is closed before the next command runs, and IsStorno
' together with IsStornoDoklad decides whether amounts are negated.
Imports iTextSharp.text
Imports iTextSharp
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Infragistics.Excel
Imports Infragistics.Documents.Excel

Namespace Printing
Partial Public Class Print

    ''' <summary>
    ''' Returns the receipt content for document IDDoklad. One sign rule runs through every stage:
    ''' IsStorno False keeps stored amounts, IsStorno True with IsStornoDoklad False negates them,
    ''' and IsStorno True with IsStornoDoklad True keeps them again, so IsStornoDoklad only matters
    ''' when IsStorno is True. ShowProgress drives task "1" from 20 to 100, FillHeader controls the
    ''' two address blocks, and PrintNazev2 appends Nazev2 to item names.
    ''' </summary>
    Private Shared Function GetParagonObsah_FM520(ByVal IDDoklad As Integer, ByVal IsStorno As Boolean, ByVal ShowProgress As Boolean, ByVal FillHeader As Boolean, ByVal IsStornoDoklad As Boolean, PrintNazev2 As Boolean) As FiskalniModuly.ObsahDokladu_FM520
        Dim ParagonInfo As New FiskalniModuly.ObsahDokladu_FM520._ParagonInfo
        ParagonInfo.ParagonID = IDDoklad

        ' IDDoklad is an Integer, so the concatenated text is always a plain number; only the
        ' first row read is used.
        Dim cmd2 As New SqlClient.SqlCommand("SELECT * FROM DOKLADY with (nolock) WHERE ID=" & IDDoklad, Core.NETCore.Database.Connection)
        Dim rd2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        ' When no DOKLADY row matches, the whole header block is skipped, leaving addresses,
        ' totals, Vystavil and Doprava as the _ParagonInfo constructor left them, while the
        ' summary and item queries still run for the same ID.
        If rd2.Read = True Then
            ' Appending "" turns a DBNull column into an empty string before Trim, so a missing
            ' text column becomes "" instead of raising; the same pattern guards every text column
            ' below.
            ParagonInfo.CisloDokladu = Trim(rd2("Cislo_Dokladu") & "")
            ParagonInfo.MenaDokladu = Trim(rd2("Mena") & "")
            ' With FillHeader False both Odberatel and Prijemce get explicit empty strings instead
            ' of the stored address columns.
            If FillHeader = False Then
                ParagonInfo.Odberatel.Nazev = ""
                ParagonInfo.Odberatel.Ulice = ""
                ParagonInfo.Odberatel.Mesto = ""
                ParagonInfo.Odberatel.PSC = ""

                ParagonInfo.Prijemce.Nazev = ""
                ParagonInfo.Prijemce.Ulice = ""
                ParagonInfo.Prijemce.Mesto = ""
                ParagonInfo.Prijemce.PSC = ""
            ElseIf FillHeader = True Then
                ParagonInfo.Odberatel.Nazev = Trim(rd2("Adresa_ODB_Nazev") & "")
                ParagonInfo.Odberatel.Ulice = Trim(rd2("Adresa_ODB_Ulice") & "")
                ParagonInfo.Odberatel.Mesto = Trim(rd2("Adresa_ODB_Mesto") & "")
                ParagonInfo.Odberatel.PSC = Trim(rd2("Adresa_ODB_PSC") & "")

                ParagonInfo.Prijemce.Nazev = Trim(rd2("Adresa_PRJ_Nazev") & "")
                ParagonInfo.Prijemce.Ulice = Trim(rd2("Adresa_PRJ_Ulice") & "")
                ParagonInfo.Prijemce.Mesto = Trim(rd2("Adresa_PRJ_Mesto") & "")
                ParagonInfo.Prijemce.PSC = Trim(rd2("Adresa_PRJ_PSC") & "")
            End If

            ParagonInfo.DatumVystaveni = rd2("Datum")

            ParagonInfo.Poznamka = Trim(rd2("Poznamka_pro_tisk") & "")
            ' Totals are rounded to two decimals before the sign is applied, so Castka 121.456
            ' becomes 121.46 and, in the negating case, -121.46. Math.Round with a digit count
            ' rounds halves to even, so 0.125 becomes 0.12.
            If IsStorno = False Then
                ParagonInfo.CelkovaCastkabezDPH = Math.Round(rd2("Castka_Zaklad"), 2)
                ParagonInfo.CelkovaCastkasDPH = Math.Round(rd2("Castka"), 2)

                ParagonInfo.DPH = Math.Round(rd2("Castka_DPH"), 2)
            ElseIf IsStorno = True Then

                ' This inner test picks the sign: IsStornoDoklad False flips Castka_Zaklad, Castka
                ' and Castka_DPH, while True keeps them as stored.
                If IsStornoDoklad = False Then
                    ParagonInfo.CelkovaCastkabezDPH = Math.Round(rd2("Castka_Zaklad"), 2) * -1
                    ParagonInfo.CelkovaCastkasDPH = Math.Round(rd2("Castka"), 2) * -1

                    ParagonInfo.DPH = Math.Round(rd2("Castka_DPH"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.CelkovaCastkabezDPH = Math.Round(rd2("Castka_Zaklad"), 2)
                    ParagonInfo.CelkovaCastkasDPH = Math.Round(rd2("Castka"), 2)

                    ParagonInfo.DPH = Math.Round(rd2("Castka_DPH"), 2)
                End If
            End If

            ' Val of the ID text yields 0 for an empty or DBNull ID_Uzivatel, and that 0 is what
            ' JmenoUzivatele then receives.
            ParagonInfo.Vystavil = Core.Uzivatele.Uzivatel.JmenoUzivatele(Val(rd2("ID_Uzivatel") & ""), "")

            ' The Doprava name is looked up through Doprava.Info on the current ADO connection,
            ' again with Val turning a missing ID_Doprava into 0.
            ParagonInfo.Doprava = (New Doprava.Info(CurrentConnection.mdCurrent.ADO)).DopravaNazev(Val(rd2("ID_Doprava") & ""))
        End If
        ' The reader has to be closed before the next ExecuteReader on the same connection,
        ' because a SqlConnection without MARS allows only one open data reader at a time; the
        ' same close follows every query below.
        Core.NETCore.Database.Close(rd2, cmd2)
        ' Progress marks 20, 40, 60, 80 and 100 follow the five queries in order, so adding or
        ' removing a stage means respacing these values.
        If ShowProgress = True Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 20


        ' The rate comes from DPHSazbaZakladni through CInt, so a rate with decimals is rounded to
        ' a whole number before it is compared with Sazba; 21.0 gives 21. Only the first
        ' DOKLADY_DPH row found for that rate and document is read.
        cmd2 = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=" & CInt((New UCTO.DPH.UI(CurrentConnection.mdCurrent.ADO)).DPHSazbaZakladni) & "AND ID_Doklad=" & IDDoklad, Core.NETCore.Database.Connection)
        rd2 = cmd2.ExecuteReader()
        ' Zaklad, Dan and SDani go to SazbaZakladni with the same two-decimal rounding and sign
        ' rule as the header totals.
        If rd2.Read = True Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(rd2("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(rd2("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(rd2("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(rd2("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(rd2("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(rd2("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(rd2("SDani"), 2)
                End If
            End If

        Else
            ' With no row for this rate, all three SazbaZakladni values are set to zero, so each
            ' rate group ends up with a defined value whether or not the document used it.
            ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(0.0, 2)
        End If
        Core.NETCore.Database.Close(rd2, cmd2)
        If ShowProgress = True Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 40


        ' Same shape as the basic-rate stage, but the rate is DPHSazbaSnizena and the results go
        ' to SazbaSnizena.
        cmd2 = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=" & CInt((New UCTO.DPH.UI(CurrentConnection.mdCurrent.ADO)).DPHSazbaSnizena) & "AND ID_Doklad=" & IDDoklad, Core.NETCore.Database.Connection)
        rd2 = cmd2.ExecuteReader()
        If rd2.Read = True Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(rd2("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(rd2("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(rd2("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(rd2("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(rd2("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(rd2("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(rd2("SDani"), 2)
                End If
            End If
        Else
            ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(0.0, 2)
        End If

        Core.NETCore.Database.Close(rd2, cmd2)
        If ShowProgress = True Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 60


        ' The exempt group is matched on the literal Sazba=0 rather than a configured rate, and
        ' fills SazbaOsvobozena.
        cmd2 = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=0 AND ID_Doklad=" & IDDoklad, Core.NETCore.Database.Connection)
        rd2 = cmd2.ExecuteReader()
        If rd2.Read = True Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(rd2("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(rd2("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(rd2("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(rd2("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(rd2("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(rd2("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(rd2("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(rd2("SDani"), 2)
                End If
            End If
        Else
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(0.0, 2)
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(0.0, 2)
        End If
        Core.NETCore.Database.Close(rd2, cmd2)

        If ShowProgress = True Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 80


        ' The content object is created from ParagonInfo and IsStorno after the header and all
        ' three summaries are filled and before any item line is added, so those values must be
        ' complete at this point.
        Dim ObsahDoklady As New FiskalniModuly.ObsahDokladu_FM520(ParagonInfo, IsStorno)

        Dim com As String
        ' The join returns one row per DOKLADY_Polozky line; the loop below reads ID_Typ, Nazev,
        ' DodadNazev, Kod_Zbozi2, Je_Zaokrouhleni, the Cena_ columns, MJ_Zkratka, Mnozstvi_Vydej
        ' and DPHSazba. Kod_Zbozi2 is the fixed text 'Zaokrouhleni' when Je_Zaokrouhleni is
        ' nonzero; otherwise it joins the code of std_Produkty, reached through
        ' SKLAD_Produkty.ID_Parent, with the code of std_Produkty_1, reached through
        ' SKLAD_Produkty.ID. LTRIM drops the leading space when the first code is empty, and the
        ' VB Trim later drops a trailing one.
        com = "SELECT     DOKLADY_Polozky.ID, " &
            "            DOKLADY_Polozky.ID_Doklad ," &
            "            DOKLADY_Polozky.ID_Typ," &
            "            DOKLADY_Polozky.ID_Prijemka," &
            "            DOKLADY_Polozky.ID_Produkt, " &
            "           DOKLADY_Polozky.ID_SkladKarta, " &
            "           DOKLADY_Polozky.ID_DruhPohybu, " &
            "            DOKLADY_Polozky.ID_MJednotka, " &
            "            DOKLADY_Polozky.ID_PolozkaZdroj, " &
            "            DOKLADY_Polozky.PrijmoutNaSklad ," &
            "            DOKLADY_Polozky.PrijmutoNaSklad ," &
            "            a_Ciselnik.Val_4 AS MJ_Format," &
            "            DOKLADY_Polozky.Je_Zaokrouhleni," &
            "            DOKLADY_Polozky_Typy.Nazev as TypPolozky ," &
            "           LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) AS Kod_AST," &
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) " &
            " ELSE 'Zaokrouhleni' END " &
            " AS Kod_Zbozi," &
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) " &
            " ELSE 'Zaokrouhleni' END " &
            " AS Kod_Zbozi2," &
            "            isnull(std_Produkty.Nazev_Polozky,'') " &
            " AS Nazev," &
            "            isnull(std_Produkty.Nazev2,'') " &
            " AS DodadNazev," &
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, '') + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '') + ' ' + isnull(std_Produkty.Nazev_Polozky,'') + ' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N'')) " &
            " ELSE 'Zaokrouhleni' END " &
            " AS Kod_Zbozi_Nazev," &
            "           DOKLADY_Polozky.Mnozstvi_Vydej ," &
            "            DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej as Cena_Sklad ," &
            "            Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)  as Obchodni_Marze ," &
            "            CASE WHEN isnull(Cena_MJ_Nakupni,0)=0 OR Mnozstvi_Vydej=0 THEN 100 ELSE  100 / (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej) *  (Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)) END  as Obchodni_Marze_Procenta ," &
            "            DOKLADY_Polozky.Cena_MJ ," &
            "            DOKLADY_Polozky.Cena_Celkem ," &
            "            DOKLADY_Polozky.Cena_MJ_PoSleve ," &
            "            DOKLADY_Polozky.Cena_MJ_DPH ," &
            "            DOKLADY_Polozky.Cena_Celkem_PoSleve ," &
            "            DOKLADY_Polozky.Cena_Celkem_DPH ," &
            "            DOKLADY_Polozky.DPHSazba," &
            "           DOKLADY_Polozky.Sleva_Procenta, " &
            "            DOKLADY_Polozky.Sleva_Castka, " &
            "            a_Ciselnik.Val_3 AS MJ_Zkratka, " &
            "            DOKLADY_Prijemky.Cislo as CisloVydejky ," &
            "           DOKLADY_Prijemky.Poznamka," &
            "           '' as Stav " &
            "FROM       DOKLADY_Polozky with (nolock) " &
            "           LEFT OUTER JOIN " &
            "           SKLAD_PRODUKTY  with (nolock) ON SKLAD_Produkty.ID = DOKLADY_Polozky.ID_Produkt " &
            "           LEFT OUTER JOIN " &
            "           std_Produkty_fiskal std_Produkty_1  with (nolock) ON std_Produkty_1.ID = SKLAD_Produkty.ID " &
            "           LEFT OUTER JOIN " &
            "           std_Kontakty  with (nolock) ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " &
            "           LEFT OUTER JOIN " &
            "           DOKLADY_Prijemky  with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID " &
            "           LEFT OUTER JOIN " &
            "           a_Ciselnik  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = a_Ciselnik.ID " &
            "           LEFT OUTER JOIN " &
            "           std_Produkty_fiskal std_produkty  with (nolock) ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " &
            "           LEFT OUTER JOIN " &
            "           DOKLADY_Polozky_Typy with (nolock) ON DOKLADY_Polozky.ID_Typ = DOKLADY_Polozky_Typy.ID "

        ' The join text is wrapped as derived table DTBL and filtered on ID_Doklad outside it;
        ' with no ORDER BY, lines arrive in whatever order the server returns them.
        com = "SELECT * FROM (" & com & ") DTBL WHERE ID_Doklad=" & IDDoklad
        cmd2 = New SqlClient.SqlCommand(com, Core.NETCore.Database.Connection)
        rd2 = cmd2.ExecuteReader()
        Dim _Nazev As String
        ' Each row becomes exactly one Add call on ObsahDoklady; a document with no lines leaves
        ' only the header and summaries in the content.
        While rd2.Read
            _Nazev = ""

            ' ID_Typ values matching enPolozkyTyp.ztRepass or ztPredana always print the fixed
            ' name "AST (repas)" and ignore PrintNazev2; every other type uses the product name
            ' from the join.
            Select Case CInt(rd2("ID_Typ"))
                Case enPolozkyTyp.ztRepass, enPolozkyTyp.ztPredana
                    _Nazev = "AST (repas)"
                Case Else
                    ' With PrintNazev2 True the name is Nazev, a space, then DodadNazev, which is
                    ' std_Produkty.Nazev2, so an empty Nazev2 leaves a trailing space in the name.
                    If PrintNazev2 = False Then
                        _Nazev = Trim(rd2("Nazev") & "")
                    ElseIf PrintNazev2 = True Then
                        _Nazev = Trim(rd2("Nazev") & "") & " " & Trim(rd2("DodadNazev") & "")
                    End If

            End Select


            ' OrElse short-circuits, so the = 0 comparison is reached only when Je_Zaokrouhleni
            ' holds a value; DBNull is treated the same as 0, an ordinary line.
            If IsDBNull(rd2("Je_Zaokrouhleni")) OrElse rd2("Je_Zaokrouhleni") = 0 Then

                ' Add receives, in order: the text (Kod_Zbozi2, a space, the name), unit price
                ' after discount, that price plus Cena_MJ_DPH, unit abbreviation, line total after
                ' discount, that total plus Cena_Celkem_DPH, quantity and DPHSazba.
                ' Cena_MJ_PoSleve 100 with Cena_MJ_DPH 21 gives a second price of 121.
                If IsStorno = False Then
                    ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                      Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & ""),
                                      (Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & ""),
                                        Trim(rd2("MJ_Zkratka") & ""),
                                      Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & ""),
                                      (Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))

                ElseIf IsStorno = True Then
                    ' In the negating case every amount and the quantity are multiplied by -1 but
                    ' DPHSazba is not, so a line of 2 at 100 plus 21 is added with quantity -2,
                    ' unit prices -100 and -121, and its rate unchanged.
                    If IsStornoDoklad = False Then
                        ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                         Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "") * -1,
                                        ((Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & "")) * -1,
                                        Trim(rd2("MJ_Zkratka") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "") * -1,
                                        ((Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & "")) * -1,
                                        Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & "") * -1,
                                        Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))

                    ElseIf IsStornoDoklad = True Then
                        '  doklady zaokrouhleni nemaji 
                        ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                                               Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & ""),
                                                               (Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & ""),
                                                               Trim(rd2("MJ_Zkratka") & ""),
                                                            Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & ""),
                                                            (Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & ""),
                                                               Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & ""),
                                                               Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))
                    End If

                End If


            Else
                ' Lines with a nonzero Je_Zaokrouhleni are added exactly like ordinary lines and
                ' in addition set ParagonInfo.Zaokrouhleni.
                If IsStorno = False Then
                    ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                        Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & ""),
                                        (Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & ""),
                                        Trim(rd2("MJ_Zkratka") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & ""),
                                        (Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & ""),
                                        Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))
                    ' Zaokrouhleni takes Cena_Celkem rather than the Cena_Celkem_PoSleve used for
                    ' the added line; if several such lines exist, the last one read wins.
                    ParagonInfo.Zaokrouhleni = Core.NETCore.Database.cSysnum(rd2("Cena_Celkem") & "")

                ElseIf IsStorno = True Then
                    If IsStornoDoklad = False Then
                        ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                            Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "") * -1,
                                           ((Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & "")) * -1,
                                            Trim(rd2("MJ_Zkratka") & ""),
                                            Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "") * -1,
                                            ((Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & "")) * -1,
                                           Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & "") * -1,
                                           Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))
                        ' Zaokrouhleni is assigned from Cena_Celkem and negated, like the
                        ' line itself in this branch.
                        ParagonInfo.Zaokrouhleni = Core.NETCore.Database.cSysnum(rd2("Cena_Celkem") & "") * -1
                    ElseIf IsStornoDoklad = True Then
                        ' With IsStornoDoklad True the line keeps its stored signs, matching the
                        ' header and summary values, which are also left unnegated in this case.
                        ObsahDoklady.Add(Trim(rd2("Kod_Zbozi2") & "") & " " & _Nazev,
                                       Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & ""),
                                       (Core.NETCore.Database.cSysnum(rd2("Cena_MJ_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_MJ_DPH") & ""),
                                       Trim(rd2("MJ_Zkratka") & ""),
                                       Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & ""),
                                       (Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_PoSleve") & "")) + Core.NETCore.Database.cSysnum(rd2("Cena_Celkem_DPH") & ""),
                                       Core.NETCore.Database.cSysnum(rd2("Mnozstvi_Vydej") & ""),
                                       Core.NETCore.Database.cSysnum(rd2("DPHSazba") & ""))
                        ' Same source column as the other branches, left with its stored sign
                        ' here.
                        ParagonInfo.Zaokrouhleni = Core.NETCore.Database.cSysnum(rd2("Cena_Celkem") & "")
                    End If

                End If
            End If

        End While
        ' Closing this last reader means that, on a normal return, no reader opened by this method
        ' stays open on the shared connection.
        Core.NETCore.Database.Close(rd2, cmd2)
        If ShowProgress = True Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("1") = 100
        ' The returned object is the one built at the summary stage and filled by the loop; a
        ' missing DOKLADY row still yields a result, with zeroed rate groups and whatever item
        ' lines match IDDoklad.
        Return ObsahDoklady
    End Function


End Class
End Namespace
