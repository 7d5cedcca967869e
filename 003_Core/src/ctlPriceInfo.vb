' Fills a grouped list view with a read-only breakdown of how a product's selling price was
' reached for one customer. The public init_control looks up the computed price object for that
' customer and product and passes it to the private overload. The private overload clears the list
' and rebuilds it row by row. Rows go into five groups created at the start: each row puts its
' label in the item value and its data in the "info" sub-item, and margin and discount limits also
' fill "nastaveno" and "pouzito". The only state is lstPriceInfo itself, so each call replaces
' whatever the previous call showed.
Imports InterfaceDefinition
Imports Core.NETCore
Imports Core.NETCore.Partneri
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView

''' <summary>
''' User control whose whole display is driven by init_control; nothing is shown until it has been
''' called.
''' </summary>
Public Class ctlPriceInfo

    ''' <summary>
    ''' Inicializace cenového přehledu pro daného zákazníka
    ''' </summary>
    Public Sub init_control(ByVal IDProdukt As Integer, ByVal IDZakaznik As Integer)
        ' The lookup takes the customer ID first and the product ID second, the reverse of this
        ' method's parameter order. Its result becomes p below, and the customer ID is passed on
        ' because the pricing-mode row queries Partner with it.
        init_control(NETCore.Ceny.Prodejni.Zakaznika.Cena(IDZakaznik, IDProdukt), IDZakaznik)
    End Sub

    ''' <summary>
    ''' Inicializuje přehled cen
    ''' </summary>
    Private Sub init_control(ByVal p As RALMETEC.CatalogItemPrice, ByVal IDZakaznik As Integer)

        ' One variable serves every row: each block creates a new item, adds it to the list, then
        ' fills it through With b.
        Dim b As UltraListViewItem

        With lstPriceInfo.ViewSettingsDetails
            ' A zero image size keeps the details view from reserving space for an icon beside
            ' each row.
            .ImageSize = New Size(0, 0)
        End With
        With lstPriceInfo
            ' Clearing items and groups first means a repeated call rebuilds the list instead of
            ' appending a second copy of every row.
            .Items.Clear()
            .Groups.Clear()

            ' The keys other, procenta, akce, slevy and ceny are looked up by string on every row
            ' below, so renaming a key here means changing each of those lookups.
            .Groups.Add("other", "Obecné")
            .Groups.Add("procenta", "Rabaty & marže")
            .Groups.Add("akce", "Akční cena")
            .Groups.Add("slevy", "Finální slevy")
            .Groups.Add("ceny", "Finální cena")

            b = New UltraListViewItem()
            ' The item is added to the list before its group and sub-items are set; the sub-items
            ' are then reached by key ("info", "nastaveno", "pouzito").
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = ("Způsob výpočtu ceny")
                ' Only the Marze_k_NC mode shows "Marže k NC"; every other pricing mode falls to
                ' "Rabat z MOC".
                .SubItems("info").Value = IIf(Partner.CenovyRezim(IDZakaznik) = Partner.CenovyRezimZakaznika.Marze_k_NC, "Marže k NC", "Rabat z MOC")
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = ("Globální cenová politika")
                ' ANO/NE is the yes/no text used throughout for boolean flags.
                .SubItems("info").Value = IIf(p.GlobalniCenovaPolitika, "ANO", "NE")
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = "Dodavatel"

                ' Under the global pricing policy the supplier row names the controlling supplier
                ' (IDDodavatelRidici); otherwise it names the product's own supplier
                ' (IDDodavatel).
                If p.GlobalniCenovaPolitika Then
                    .SubItems("info").Value = Partner.Nazev(p.IDDodavatelRidici)
                Else
                    .SubItems("info").Value = Partner.Nazev(p.IDDodavatel)
                End If

            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = ("Řídící dodavatel")
                ' The If below overwrites this value in both branches. The net result is the
                ' controlling supplier's name without the global policy, and the "irrelevant"
                ' placeholder with it.
                .SubItems("info").Value = Partner.Nazev(p.IDDodavatelRidici)
                If Not p.GlobalniCenovaPolitika Then
                    .SubItems("info").Value = Partner.Nazev(p.IDDodavatelRidici)
                Else : .SubItems("info").Value = "nepodstatné (globální politika)"
                End If

            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = "Stanovení základní slevy"

                If Not p.GlobalniCenovaPolitika Then
                    ' Any value other than ProdavanyProdukt is shown as "Řídící produkt". The same
                    ' pattern is used for the additional discount row.
                    .SubItems("info").Value = IIf(p.StanoveniZakladniSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniZakladniSlevy.ProdavanyProdukt, "Prodávaný produkt", "Řídící produkt")
                Else : .SubItems("info").Value = "nepodstatné (globální politika)"
                End If
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = "Stanovení dodatečné slevy"

                If Not p.GlobalniCenovaPolitika Then
                    .SubItems("info").Value = IIf(p.StanoveniDodatecneSlevy = RALMETEC.CatalogItemPrice.ZpusobyStanoveniDodatecneSlevy.ProdavanyProdukt, "Prodávaný produkt", "Řídící produkt")
                Else : .SubItems("info").Value = "nepodstatné (globální politika)"
                End If
            End With


            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = ("Nákupní cena produktu")
                ' Purchase and final prices use a pattern with spaces between digit placeholders
                ' and carry no currency suffix. The percentage rows use "#0.00" instead.
                .SubItems("info").Value = Format(p.CenaNakupni_Produktu, "# ### ##0.00")
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("other")
                .Value = ("Nákupní cena skupiny")
                .SubItems("info").Value = Format(p.CenaNakupni_Skupina, "# ### ##0.00")
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            'AKCE-------------------------------------------------------------------------------------------------------------
            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("akce")
                .Value = ("Akční cena")
                ' When no promotional price is set, only info is filled with "NE", and the
                ' nastaveno and pouzito columns stay empty.
                If p.CenaAkcniNastavena Then
                    .SubItems("info").Value = Format(p.CenaAkcni, "#0.00") & " " & WorldRegions.Currency.Nativni.Zkratka
                    .SubItems("info").Appearance.TextHAlign = HAlign.Right
                    ' Inside this branch CenaAkcniNastavena is already true, so the IIf yields
                    ' "ANO" here.
                    .SubItems("nastaveno").Value = IIf(p.CenaAkcniNastavena, "ANO", "NE")
                    .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                    ' For the promotion, the pouzito column carries the promotion name in
                    ' parentheses rather than a yes/no flag.
                    .SubItems("pouzito").Value = "(" & p.CenaAkcniNazevAkce & ")"
                    .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
                Else
                    .SubItems("info").Value = "NE"
                End If

            End With

            'PROCENTA----------------------------------------------------------------------------------------------------------------
            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Typ slevy")
                ' RabatovaSleva shows the plain "Sleva (%)" text; any other type shows the margin
                ' share, e.g. PodilMarze 12.5 gives "Podíl na marži: 12.50 %". IIf evaluates both
                ' branches, so the Format call runs either way.
                .SubItems("info").Value = IIf(p.TypSlevy = InterfaceDefinition.Enums.TypSlevy.RabatovaSleva, "Sleva  (%)", "Podíl na marži: " & Format(p.PodilMarze, "#0.00") & " %")
                ' Only for MarzeSleva does the info text turn crimson and two indented rows get
                ' added: total margin as an amount, then as a percentage.
                If p.TypSlevy = InterfaceDefinition.Enums.TypSlevy.MarzeSleva Then
                    .SubItems("info").Appearance.ForeColor = Color.Crimson
                    ' Reusing b is possible because VB evaluates a With expression once on entry.
                    ' The outer With still targets the "Typ slevy" item, while the inner With
                    ' below targets the new row.
                    b = New UltraListViewItem()
                    ' lstPriceInfo.Items is the same collection the outer With reaches as .Items,
                    ' so these rows land in sequence right after "Typ slevy".
                    lstPriceInfo.Items.Add(b)
                    With b
                        .Group = lstPriceInfo.Groups("procenta")
                        .Value = "    Celková marže"
                        .SubItems("info").Value = Format(p.CelkovaMarzeCastka, "#0.00") & " " & WorldRegions.Currency.Nativni.Zkratka
                    End With
                    b = New UltraListViewItem()
                    lstPriceInfo.Items.Add(b)
                    With b
                        .Group = lstPriceInfo.Groups("procenta")
                        ' Both margin rows carry the same label and differ only by the currency or
                        ' "%" suffix on their value.
                        .Value = "    Celková marže"
                        .SubItems("info").Value = Format(p.CelkovaMarzeProcenta, "#0.00") & " %"
                    End With

                End If
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Ověřování minimální marže")
                ' This row reads a global setting rather than p, so it shows the same text for
                ' every product and customer. Anything other than ProtiNCDodavatele shows "Proti
                ' NC skupiny".
                .SubItems("info").Value = IIf(Setting.SettingForSkladProdukty.OchranaMinimalniMarzeSkupiny = Core.Setting.SettingForSkladProdukty.OchranaMinMarzeSkupiny.ProtiNCDodavatele, "Proti NC dodavatele", "Proti NC skupiny")
            End With

            ' The limit rows from here share one layout. The value goes in info with "%" and right
            ' alignment, nastaveno tells whether the limit is set, and pouzito tells whether it
            ' was applied, both centred.
            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Minimální marže globální")
                .SubItems("info").Value = Format(p.MinimalniMarze, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                .SubItems("nastaveno").Value = IIf(p.MinimalniMarzeNastaveno, "ANO", "NE")
                .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                .SubItems("pouzito").Value = IIf(p.MinimalniMarzePouzito, "ANO", "NE")
                .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Minimální marže cenové hladiny")
                .SubItems("info").Value = Format(p.MinimalniMarzeHladina, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                .SubItems("nastaveno").Value = IIf(p.MinimalniMarzeHladinaNastaveno, "ANO", "NE")
                .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                .SubItems("pouzito").Value = IIf(p.MinimalniMarzeHladinaPouzito, "ANO", "NE")
                .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Minimální marže zákazníka")
                .SubItems("info").Value = Format(p.MinimalniMarzeZakaznik, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                .SubItems("nastaveno").Value = IIf(p.MinimalniMarzeZakaznikNastaveno, "ANO", "NE")
                .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                .SubItems("pouzito").Value = IIf(p.MinimalniMarzeZakaznikPouzito, "ANO", "NE")
                .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Minimální marže referenční")
                .SubItems("info").Value = Format(p.MinimalniMarzeReferencni, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                ' The reference margin has no set or applied flags, so empty strings leave those
                ' two columns blank.
                .SubItems("nastaveno").Value = ""
                .SubItems("pouzito").Value = ""
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Maximální marže")
                .SubItems("info").Value = Format(p.MaximalniMarze, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                .SubItems("nastaveno").Value = IIf(p.MaximalniMarzeNastaveno, "ANO", "NE")
                .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                .SubItems("pouzito").Value = IIf(p.MaximalniMarzePouzito, "ANO", "NE")
                .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("procenta")
                .Value = ("Minimální rabat zákazníka")
                .SubItems("info").Value = Format(p.MinimalniRabatZakaznik, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
                .SubItems("nastaveno").Value = IIf(p.MinimalniRabatZakaznikNastaveno, "ANO", "NE")
                .SubItems("nastaveno").Appearance.TextHAlign = HAlign.Center
                .SubItems("pouzito").Value = IIf(p.MinimalniRabatZakaznikPouzito, "ANO", "NE")
                .SubItems("pouzito").Appearance.TextHAlign = HAlign.Center
            End With

            ' The discount rows show each component and the total exactly as p reports them. The
            ' control does not compute RabatCelkem from the parts.
            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("slevy")
                .Value = ("Základní sleva")
                .SubItems("info").Value = Format(p.RabatZakladni, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("slevy")
                .Value = ("Dodatečná sleva zákazníka")
                .SubItems("info").Value = Format(p.RabatDodatecny, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("slevy")
                .Value = ("Množstevní sleva")
                .SubItems("info").Value = Format(p.RabatMnozstevni, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("slevy")
                .Value = ("Speciální sleva")
                .SubItems("info").Value = Format(p.RabatSpecialni, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("slevy")
                .Value = ("Celková sleva")
                .SubItems("info").Value = Format(p.RabatCelkem, "#0.00") & "%"
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            ' The final price group shows the counter price (MOC) and then the customer's selling
            ' price (PC), both formatted like the purchase prices.
            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("ceny")
                .Value = ("Maloobcohdní cena (MOC)")
                .SubItems("info").Value = Format(p.CenaPultova, "# ### ##0.00")
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

            b = New UltraListViewItem()
            .Items.Add(b)
            With b
                .Group = lstPriceInfo.Groups("ceny")
                .Value = ("Prodejní cena zákazníka (PC)")
                .SubItems("info").Value = Format(p.CenaProdejni, "# ### ##0.00")
                .SubItems("info").Appearance.TextHAlign = HAlign.Right
            End With

        End With

    End Sub

End Class
