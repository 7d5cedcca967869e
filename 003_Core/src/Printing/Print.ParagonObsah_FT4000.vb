' Builds the printable content of one fiscal receipt for the FT4000 printer from a document ID. It
' reads the header row from DOKLADY, then one summary row per VAT rate (basic, reduced, exempt)
' from DOKLADY_DPH, and finally the item rows joined with product, supplier, unit and receipt
' tables. The header and VAT values go into a ParagonInfo that is passed to the
' ObsahDokladu_FT4000 constructor before the items are added, and it is assigned again at the end
' so the rounding found among the items is included. Two flags set the signs: IsStorno alone
' negates every amount, IsStorno together with IsStornoDoklad keeps them as stored, and
' IsStornoDoklad is ignored when IsStorno is False. All queries run one after another on the
' shared Connection, and each reader is closed before the next one opens.
Imports Infragistics.Documents.Excel
Imports Priore
Imports Core.Enums
Imports System.ServiceModel
Imports Core.NETCore.Database

Namespace Printing
Partial Public Class Print

#Region "FiskalniTisky_NEW"
    ''' <summary>
    ''' Returns the receipt content for document IDDoklad. FillHeader decides whether customer and
    ''' recipient addresses are printed, and PrintNazev2 appends the second product name to ordinary
    ''' items.
    ''' </summary>
    Private Shared Function GetParagonObsah_FT4000(IDDoklad As Integer, IsStorno As Boolean, ShowProgress As Boolean, FillHeader As Boolean, IsStornoDoklad As Boolean, PrintNazev2 As Boolean) As FiskalniModuly.ObsahDokladu_FT4000
        Dim ParagonInfo As New FiskalniModuly.ObsahDokladu_FT4000._ParagonInfo

        Dim visible As Boolean = True

        ParagonInfo.ParagonID = IDDoklad
        ' HideOdberatel is always the inverse of FillHeader, so the header flag and the blanked
        ' address fields below stay consistent.
        ParagonInfo.HideOdberatel = IIf(FillHeader, False, True)

        'REM === LOAD HEADER ===========================================================================================================================================
        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM DOKLADY with (nolock) WHERE ID=" & IDDoklad, Connection)
        ' SqlClient allows only one open reader per connection unless multiple active result sets
        ' are enabled, so every reader in this method is closed before the next ExecuteReader.
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        ' If no DOKLADY row has this ID, the header fields keep their defaults and the method
        ' still goes on to read VAT and items.
        If dr.Read Then
            ' Appending "" turns a DBNull column into an empty string before Trim, so missing text
            ' values never throw here.
            ParagonInfo.CisloDokladu = Trim(dr.Item("Cislo_Dokladu") & "")
            ParagonInfo.MenaDokladu = Trim(dr.Item("Mena") & "")

            ' With FillHeader False the address fields are set explicitly to empty strings, so the
            ' printed customer and recipient blocks are blank rather than left unset.
            If FillHeader = False Then
                ParagonInfo.Odberatel.Nazev = ""
                ParagonInfo.Odberatel.Ulice = ""
                ParagonInfo.Odberatel.Mesto = ""
                ParagonInfo.Odberatel.PSC = ""
                ParagonInfo.Prijemce.Nazev = ""
                ParagonInfo.Prijemce.Ulice = ""
                ParagonInfo.Prijemce.Mesto = ""
                ParagonInfo.Prijemce.PSC = ""
            Else
                ' visible is True, so this inner check passes whenever FillHeader is True.
                If FillHeader = visible Then
                    ParagonInfo.Odberatel.Nazev = Trim(dr.Item("Adresa_ODB_Nazev") & "")
                    ParagonInfo.Odberatel.Ulice = Trim(dr.Item("Adresa_ODB_Ulice") & "")
                    ParagonInfo.Odberatel.Mesto = Trim(dr.Item("Adresa_ODB_Mesto") & "")
                    ParagonInfo.Odberatel.PSC = Trim(dr.Item("Adresa_ODB_PSC") & "")

                    ParagonInfo.Prijemce.Nazev = Trim(dr.Item("Adresa_PRJ_Nazev") & "")
                    ParagonInfo.Prijemce.Ulice = Trim(dr.Item("Adresa_PRJ_Ulice") & "")
                    ParagonInfo.Prijemce.Mesto = Trim(dr.Item("Adresa_PRJ_Mesto") & "")
                    ParagonInfo.Prijemce.PSC = Trim(dr.Item("Adresa_PRJ_PSC") & "")
                End If
            End If

            ParagonInfo.DatumVystaveni = dr.Item("Datum")
            ' Val of an empty string gives 0, so a missing payment form ID is passed to
            ' GetFormaPlatby as 0.
            ParagonInfo.FormaUhrady = hardware.FT4000Control.GetFormaPlatby(Val(dr.Item("ID_FormaUhrady") & ""))

            ParagonInfo.Poznamka = Trim(dr.Item("Poznamka_pro_tisk") & "")

            ' Totals are rounded to two decimals before any negation. Example: Castka 121.456
            ' gives 121.46, or -121.46 for a storno without IsStornoDoklad; with IsStornoDoklad
            ' the stored 121.46 is kept.
            If IsStorno = False Then
                ParagonInfo.CelkovaCastkabezDPH = Math.Round(dr.Item("Castka_Zaklad"), 2)
                ParagonInfo.CelkovaCastkasDPH = Math.Round(dr.Item("Castka"), 2)
                ParagonInfo.DPH = Math.Round(dr.Item("Castka_DPH"), 2)

            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.CelkovaCastkabezDPH = Math.Round(dr.Item("Castka_Zaklad"), 2) * -1
                    ParagonInfo.CelkovaCastkasDPH = Math.Round(dr.Item("Castka"), 2) * -1
                    ParagonInfo.DPH = Math.Round(dr.Item("Castka_DPH"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.CelkovaCastkabezDPH = Math.Round(dr.Item("Castka_Zaklad"), 2)
                    ParagonInfo.CelkovaCastkasDPH = Math.Round(dr.Item("Castka"), 2)
                    ParagonInfo.DPH = Math.Round(dr.Item("Castka_DPH"), 2)
                End If
            End If

            ' A missing user or transport ID reaches the lookups as 0 through Val of an empty
            ' string.
            ParagonInfo.Vystavil = Uzivatele.Uzivatel.JmenoUzivatele(Val(dr.Item("ID_Uzivatel") & ""), "")
            ParagonInfo.Doprava = (New Doprava.Info(CurrentConnection.mdCurrent.ADO)).DopravaNazev(Val(dr.Item("ID_Doprava") & ""))

        End If
        ' Closes the header reader so cmd and dr can be reused for the VAT queries.
        Close(dr, cmd)

        'REM === ZAKLADNI DPH - !!! nezapomenout uprsvnit i pri tvorbe FT neobsahujici i polozky v CS, dy nejsou tady mno
        cmd = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=" & CInt((New Ucto.DPH.UI(CurrentConnection.mdCurrent.ADO)).DPHSazbaZakladni) & "AND ID_Doklad=" & IDDoklad, Connection)
        ' The basic rate value comes from the accounting VAT settings and is converted with CInt
        ' to match the Sazba column.
        dr = cmd.ExecuteReader

        ' Only the first row for this rate is read; the same sign rule as for the header totals
        ' applies to base, tax and gross amount.
        If dr.Read Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(dr.Item("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(dr.Item("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(dr.Item("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(dr.Item("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(dr.Item("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(dr.Item("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(dr.Item("SDani"), 2)
                End If
            End If

        Else
            ' A rate that does not appear on the document is reported as zero, so all three
            ' summary lines always have a value.
            ParagonInfo.SouhrnDPH.SazbaZakladni.ZakladDane = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaZakladni.DPH = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaZakladni.CenasDPH = Math.Round(0, 2)
        End If
        ' Closes the basic-rate reader before the reduced-rate query opens a new one.
        Close(dr, cmd)

        'REM === SNIZENA DPH ==========================================================================================================================================
        cmd = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=" & CInt((New Ucto.DPH.UI(CurrentConnection.mdCurrent.ADO)).DPHSazbaSnizena) & "AND ID_Doklad=" & IDDoklad, Connection)
        ' Reduced rate: same pattern and sign rule as the basic rate, with the rate value again
        ' taken from the VAT settings.
        dr = cmd.ExecuteReader

        If dr.Read Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(dr.Item("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(dr.Item("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(dr.Item("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(dr.Item("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(dr.Item("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(dr.Item("SDani"), 2)
                End If
            End If
        Else
            ' No reduced-rate row means zero base, tax and gross for that rate.
            ParagonInfo.SouhrnDPH.SazbaSnizena.ZakladDane = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaSnizena.DPH = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaSnizena.CenasDPH = Math.Round(0, 2)
        End If
        Close(dr, cmd)

        'REM === OSVOBOZENA DPH === !!! nezapomenout upravit i pri tvorbe FT neobsahujici i polozky v CS, dy nejsou tady mno
        cmd = New SqlClient.SqlCommand("SELECT Zaklad,Dan,SDani from DOKLADY_DPH with (nolock) WHERE Sazba=0 AND ID_Doklad=" & IDDoklad, Connection)
        ' The exempt rate is matched by the literal Sazba 0 instead of a value from the VAT
        ' settings.
        dr = cmd.ExecuteReader

        If dr.Read Then
            If IsStorno = False Then
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(dr.Item("Dan"), 2)
                ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(dr.Item("SDani"), 2)
            ElseIf IsStorno = True Then
                If IsStornoDoklad = False Then
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(dr.Item("Dan"), 2) * -1
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(dr.Item("SDani"), 2) * -1
                ElseIf IsStornoDoklad = True Then
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(dr.Item("Zaklad"), 2)
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(dr.Item("Dan"), 2)
                    ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(dr.Item("SDani"), 2)
                End If
            End If

        Else
            ' No exempt row means zero base, tax and gross for that rate.
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.ZakladDane = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.DPH = Math.Round(0, 2)
            ParagonInfo.SouhrnDPH.SazbaOsvobozena.CenasDPH = Math.Round(0, 2)
        End If
        ' Closes the last VAT reader before the item query runs.
        Close(dr, cmd)

        ' The receipt object is built from the header and VAT data before the items are added;
        ' only the storno flag is passed, not IsStornoDoklad.
        Dim DoklObsah As New FiskalniModuly.ObsahDokladu_FT4000(ParagonInfo, IsStorno)

        ' Kod_Zbozi2 joins the parent product code and the product code with a space, and LTRIM
        ' removes the leading space when the parent code is missing. Example: parent A12 and
        ' product X7 give "A12 X7", and no parent gives "X7". Rows flagged Je_Zaokrouhleni get the
        ' fixed text Zaokrouhleni. Kod_Zbozi_Nazev adds the supplier abbreviation, the product
        ' name and the item's Nazev_2.
        Dim query As String = "SELECT     DOKLADY_Polozky.ID, " & _
            "            DOKLADY_Polozky.ID_Doklad , " & _
            "            DOKLADY_Polozky.ID_Typ, " & _
            "            DOKLADY_Polozky.ID_Prijemka, " & _
            "            DOKLADY_Polozky.ID_Produkt, " & _
            "            DOKLADY_Polozky.ID_SkladKarta, " & _
            "           DOKLADY_Polozky.ID_DruhPohybu, " & _
            "            DOKLADY_Polozky.ID_MJednotka, " & _
            "            DOKLADY_Polozky.ID_PolozkaZdroj, " & _
            "            DOKLADY_Polozky.PrijmoutNaSklad , " & _
            "            DOKLADY_Polozky.PrijmutoNaSklad , " & _
            "            a_Ciselnik.Val_4 AS MJ_Format, " & _
            "           DOKLADY_Polozky.Je_Zaokrouhleni, " & _
            "           DOKLADY_Polozky_Typy.Nazev as TypPolozky , " & _
            "            std_Produkty.Kod_Zbozi as KodbezSkupiny, " & _
            "            LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' " & _
            "            + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') " & _
            "            + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) AS Kod_AST, " & _
            " " & _
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' " & _
            "            + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') " & _
            "            + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, ''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi, " & _
            " " & _
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' " & _
            "            + ISNULL(std_Produkty_1.Kod_Zbozi, ''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi2, " & _
            "            isnull(std_Produkty.Nazev_Polozky,'')  AS Nazev,  " & _
            "           isnull(std_Produkty.Nazev2,'')  AS DodadNazev,  " & _
            "            CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' " & _
            "            + ISNULL(std_Kontakty.JeDodavatel_Zkratka, '') " & _
            "            + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')  + ' ' +  isnull(std_Produkty.Nazev_Polozky,'')   + ' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi_Nazev, " & _
            "           DOKLADY_Polozky.Mnozstvi_Vydej , " & _
            "            DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej as Cena_Sklad , " & _
            "            Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)  as Obchodni_Marze , " & _
            "            CASE WHEN isnull(Cena_MJ_Nakupni,0)=0 OR Mnozstvi_Vydej=0 THEN 100 ELSE  100 / (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej) *  (Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)) END  as Obchodni_Marze_Procenta , " & _
            "            DOKLADY_Polozky.Cena_MJ , " & _
            "            DOKLADY_Polozky.Cena_Celkem , " & _
            "           DOKLADY_Polozky.Cena_MJ_PoSleve , " & _
            "            DOKLADY_Polozky.Cena_MJ_DPH , " & _
            "            DOKLADY_Polozky.Cena_Celkem_PoSleve , " & _
            "           DOKLADY_Polozky.Cena_Celkem_DPH , " & _
            "            DOKLADY_Polozky.DPHSazba, " & _
            "           DOKLADY_Polozky.Sleva_Procenta, " & _
            "            DOKLADY_Polozky.Sleva_Castka, " & _
            "            a_Ciselnik.Val_3 AS MJ_Zkratka , " & _
            "            DOKLADY_Prijemky.Cislo as CisloVydejky, " & _
            "           DOKLADY_Prijemky.Poznamka, " & _
            "           '' as Stav" & _
            " FROM       DOKLADY_Polozky with (nolock) " & _
            "           LEFT OUTER JOIN " & _
            "           SKLAD_PRODUKTY  with (nolock) ON SKLAD_Produkty.ID = DOKLADY_Polozky.ID_Produkt " & _
            "           LEFT OUTER JOIN " & _
            "           std_Produkty_fiskal std_Produkty_1  with (nolock) ON std_Produkty_1.ID = SKLAD_Produkty.ID " & _
            "           LEFT OUTER JOIN " & _
            "           std_Kontakty  with (nolock) ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " & _
            "           LEFT OUTER JOIN " & _
            "           DOKLADY_Prijemky  with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID " & _
            "           LEFT OUTER JOIN " & _
            "           a_Ciselnik  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = a_Ciselnik.ID " & _
            "           LEFT OUTER JOIN " & _
            "           std_Produkty_fiskal std_produkty  with (nolock) ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
            "           LEFT OUTER JOIN " & _
            "           DOKLADY_Polozky_Typy with (nolock) ON DOKLADY_Polozky.ID_Typ = DOKLADY_Polozky_Typy.ID "


        ' The join is wrapped as a derived table so the ID_Doklad filter applies to its output
        ' column.
        query = "SELECT * FROM (" & query & ") DTBL WHERE ID_Doklad=" & IDDoklad
        cmd = New SqlClient.SqlCommand(query, Connection)
        dr = cmd.ExecuteReader
        ' The Finally block closes the item reader even if a conversion or an Add call throws
        ' during the loop.
        Try

        Dim NazevPolozky As String = ""
        While dr.Read
            ' The name is reset for each row so a value from the previous item is never reused.
            NazevPolozky = ""
            ' Item type 7 uses the full code-and-name column, types 9 and 10 get a fixed label,
            ' and every other type uses the product name.
            Select Case CInt(dr.Item("ID_Typ"))

                Case Is = 7
                    NazevPolozky = Trim(dr.Item("Kod_Zbozi_Nazev") & "")

                Case Is = 9, 10
                    NazevPolozky = "AST (repas)"

                Case Else
                    If PrintNazev2 = False Then
                        NazevPolozky = Trim(dr.Item("Nazev") & "")
                    ElseIf PrintNazev2 = True Then
                        ' Example: Nazev "Sroub" and DodadNazev "M6" give "Sroub M6"; an empty
                        ' DodadNazev leaves a trailing space.
                        NazevPolozky = Trim(dr.Item("Nazev") & "") & " " & Trim(dr.Item("DodadNazev") & "")
                    End If

            End Select

            ' OrElse is needed so a DBNull flag is never compared with 0; both DBNull and 0 mark
            ' an ordinary item.
            If IsDBNull(dr.Item("Je_Zaokrouhleni")) OrElse dr.Item("Je_Zaokrouhleni") = 0 Then
                If IsStorno = False Then
                    ' Arguments are the text (code, space, name), the unit price after discount,
                    ' that price plus the unit VAT, the unit abbreviation, the total after
                    ' discount, that total plus the total VAT, the quantity, the VAT rate as an
                    ' integer and the item type. Example: Cena_MJ_PoSleve 100 and Cena_MJ_DPH 21
                    ' give a unit price with VAT of 121.
                    DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky,
                                  cSysnum(dr.Item("Cena_MJ_PoSleve") & ""),
                                  cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & ""),
                                  Trim(dr.Item("MJ_Zkratka") & ""),
                                  cSysnum(dr.Item("Cena_Celkem_PoSleve") & ""),
                                  cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & ""),
                                  cSysnum(dr.Item("Mnozstvi_Vydej") & ""),
                                  CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))

                ElseIf IsStorno = True Then
                    If IsStornoDoklad = False Then
                        ' Each sum is formed before negation, so every amount and the quantity
                        ' flip sign together. Example: quantity 2, unit price 100 and unit VAT 21
                        ' give -2, -100 and -121.
                        DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky,
                                      cSysnum(dr.Item("Cena_MJ_PoSleve") & "") * -1,
                                      (cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & "")) * -1,
                                      Trim(dr.Item("MJ_Zkratka") & ""),
                                      cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") * -1,
                                      (cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & "")) * -1,
                                      cSysnum(dr.Item("Mnozstvi_Vydej") & "") * -1,
                                      CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))

                    ElseIf IsStornoDoklad = True Then
                        ' A storno document stores its own amounts, so they are passed on
                        ' unchanged, the same as in the normal branch.
                        DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky,
                                      cSysnum(dr.Item("Cena_MJ_PoSleve") & ""),
                                      cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & ""),
                                      Trim(dr.Item("MJ_Zkratka") & ""),
                                      cSysnum(dr.Item("Cena_Celkem_PoSleve") & ""),
                                      cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & ""),
                                      cSysnum(dr.Item("Mnozstvi_Vydej") & ""),
                                      CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))
                    End If

                End If
            Else
                If IsStorno = False Then
                    ' The rounding row is also printed as an item, using the same argument layout
                    ' as ordinary items.
                    DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky, cSysnum(dr.Item("Cena_MJ_PoSleve") & ""), cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & ""), Trim(dr.Item("MJ_Zkratka") & ""), cSysnum(dr.Item("Cena_Celkem_PoSleve") & ""), cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & ""), cSysnum(dr.Item("Mnozstvi_Vydej") & ""), CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))
                    ' Zaokrouhleni comes from Cena_Celkem, not Cena_Celkem_PoSleve, and is negated
                    ' together with the item line only in the storno branch without IsStornoDoklad.
                    ' If several rounding lines exist, the last one read wins.
                    ParagonInfo.Zaokrouhleni = cSysnum(dr.Item("Cena_Celkem") & "")

                ElseIf IsStorno = True Then
                    If IsStornoDoklad = False Then
                        ' The rounding line is negated like any other item, and so is
                        ' Zaokrouhleni on the next line.
                        DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky, cSysnum(dr.Item("Cena_MJ_PoSleve") & "") * -1, (cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & "")) * -1, Trim(dr.Item("MJ_Zkratka") & ""), cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") * -1, (cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & "")) * -1, cSysnum(dr.Item("Mnozstvi_Vydej") & "") * -1, CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))
                        ParagonInfo.Zaokrouhleni = cSysnum(dr.Item("Cena_Celkem") & "") * -1

                    ElseIf IsStornoDoklad = True Then
                        DoklObsah.Add(Trim(dr.Item("Kod_Zbozi2") & "") & " " & NazevPolozky, cSysnum(dr.Item("Cena_MJ_PoSleve") & ""), cSysnum(dr.Item("Cena_MJ_PoSleve") & "") + cSysnum(dr.Item("Cena_MJ_DPH") & ""), Trim(dr.Item("MJ_Zkratka") & ""), cSysnum(dr.Item("Cena_Celkem_PoSleve") & ""), cSysnum(dr.Item("Cena_Celkem_PoSleve") & "") + cSysnum(dr.Item("Cena_Celkem_DPH") & ""), cSysnum(dr.Item("Mnozstvi_Vydej") & ""), CInt(cSysnum(dr.Item("DPHSazba") & "")), dr.Item("ID_Typ"))
                        ' With IsStornoDoklad the rounding amount keeps the sign stored on the
                        ' document, the same as the item line added just before.
                        ParagonInfo.Zaokrouhleni = cSysnum(dr.Item("Cena_Celkem") & "")

                    End If
                End If

            End If

        End While
        Finally
            ' The item reader is closed here on every path out of the loop, including after an
            ' exception.
            Close(dr, cmd)
        End Try

        ' Assigning ParagonInfo again gives the receipt object the rounding value set in the loop,
        ' whatever the constructor did with the earlier reference.
        DoklObsah.ParagonInfo = ParagonInfo

        ' The content is returned even when the header or items were not found; in that case it
        ' holds defaults and zero VAT summaries.
        Return DoklObsah
    End Function

#End Region

End Class
End Namespace
