' Shows the items of a received document or of its delivery note as a checklist, so the user can
' pick which ones go into a new document for a chosen customer. The constructor first asks for the
' customer, then loads the list and only after that turns on the total recalculation. Two pieces
' of state are shared: the selected partner and the RecountSopped flag. Together they drive the
' running totals without and with VAT, which are computed from either the customer's standard
' prices or a percentage markup. When the dialog closes with OK, FormClosing checks the checked
' items against stock and can keep the dialog open.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinListView
Imports Core.NETCore.Doklady.Prijate

Public Class frmCopyDokladOptions2
    Private iIDDoklad As Integer = -1
    Private iIDPartner As Integer = -1
    Private iIDDodavatel As Integer = -1
    ''' <summary>
    ''' Decides which foreign key Nacist filters on: the document ID column or the delivery-note
    ''' column. The constructor overwrites this default.
    ''' </summary>
    Private iTypZobrazeni As NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek = NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
    ''' <summary>
    ''' Not referenced anywhere in this class.
    ''' </summary>
    Public Enum CopyItemsSourceType
        _NA = -1
        doklad = 1
        skladovydoklad = 2
    End Enum
    ''' <summary>
    ''' Rebuilt whenever the partner changes, both in the constructor and after a change of
    ''' customer.
    ''' </summary>
    Private Sub SetCaption()
        IxlezaCaption1.Caption = "Vytvořit doklad pro: " & NETCore.Partneri.Partner.Nazev(iIDPartner)
    End Sub
    ''' <summary>
    ''' Returns the customer picked through the partner list, not the supplier of the source
    ''' document.
    ''' </summary>
    Public ReadOnly Property IDOdberatel() As Integer
        Get
            Return iIDPartner
        End Get
    End Property
    Public ReadOnly Property IDDodavatel() As Integer
        Get
            Return iIDDodavatel
        End Get
    End Property
    ''' <summary>
    ''' The first entry uses the data value -1 rather than a Druhy member. Index 1 selects Faktura,
    ''' index 0 selects Výdejka/dodací list.
    ''' </summary>
    Private Sub LoadDruhyDokladu(Faktura As Boolean)
        cboDruhDokladu.Items.Clear()
        cboDruhDokladu.Items.Add(-1, "Výdejka/dodací list")
        cboDruhDokladu.Items.Add(Doklady.Enums.Druhy.Faktura, "Faktura")
        cboDruhDokladu.Items.Add(Doklady.Enums.Druhy.Paragon, "Paragon")

        If Faktura Then
            cboDruhDokladu.SelectedIndex = 1
        Else
            cboDruhDokladu.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' The order matters here. RecountSopped is still True while the dialog is filled, so the many
    ''' check and value change events raised during setup do not run ShowTotalFinalPrice. It is
    ''' cleared only once the list is loaded, and one total is then computed.
    ''' </summary>
    Public Sub New(IDDoklad As Integer, ByVal PrijmoutNaSklad As Boolean, Faktura As Boolean, Zobrazeni As NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek)
        InitializeComponent()

        LoadDruhyDokladu(Faktura)

        Me.iIDDoklad = IDDoklad
        Me.iTypZobrazeni = Zobrazeni
        ' The supplier of the source document is needed for the rebilling lookup below.
        iIDDodavatel = NETCore.Doklady.Prijate.Doklad.IDDodavatel(IDDoklad)
        ' Asks the user to pick the customer. A result below 1 means no partner was chosen, so the
        ' dialog closes and the rest of the setup is skipped, leaving RecountSopped True.
        iIDPartner = NETCore.Partneri.Partner.GetNew.List

        If iIDPartner < 1 Then
            Me.Close()
            Exit Sub
        End If
        ' When rebilling is active for this customer and supplier pair, the form starts with the
        ' markup option and that pair's percentage. Otherwise the designer defaults remain.
        If NETCore.Partneri.Partner.Refakturace(iIDPartner, iIDDodavatel).Aktivni = True Then
            optCenaPrirazkou.Checked = True
            nmProcenta.Value = NETCore.Partneri.Partner.Refakturace(iIDPartner, iIDDodavatel).Procenta
        End If
        chkVyskladnit.Checked = PrijmoutNaSklad
        SetCaption()
        Me.lblMena.Text = NETCore.WorldRegions.Currency.Nativni.Zkratka
        Nacist()

        RecountSopped = False
        ShowTotalFinalPrice()
        SetTlacitka()

    End Sub
    ''' <summary>
    ''' Fills lstItems from the database and then adjusts each item's check state and enabled state
    ''' from HasDobropisItem. The DoEvents calls around the cursor changes let the wait cursor and
    ''' the default cursor repaint before and after the blocking query.
    ''' </summary>
    Private Sub Nacist()
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Core.NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.WaitCursor)
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim sSQL As String
            Dim cmd As Data.SqlClient.SqlCommand
            Dim c As Integer
            sSQL = "SELECT " & _
                "    DOKLADY_Polozky.ID, " & _
                "    DOKLADY_Polozky.ID_DodaciList , " & _
                "    DOKLADY_Polozky.ID_Doklad , " & _
                "    DOKLADY_Polozky.ID_Typ, " & _
                "    DOKLADY_Polozky.ID_Prijemka, " & _
                "    DOKLADY_Polozky.ID_Produkt, " & _
                "   DOKLADY_Polozky.ID_SkladKarta, " & _
                "   DOKLADY_Polozky.ID_DruhPohybu, " & _
                "    DOKLADY_Polozky.ID_MJednotka, " & _
                "    DOKLADY_Polozky.ID_PolozkaZdroj, " & _
                "    DOKLADY_Polozky.PrijmoutNaSklad , " & _
                "    DOKLADY_Polozky.PrijmutoNaSklad , " & _
                "    a_Ciselnik.Val_4 AS MJ_Format, " & _
                "    DOKLADY_Polozky.Je_Zaokrouhleni, " & _
                "    DOKLADY_Polozky_Typy.Nazev as TypPolozky , " & _
                "   LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '')) AS Kod_AST, " & _
                "    CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN " & _
                "    LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, N'') + N' ' + ISNULL(std_Produkty_1.Kod_Zbozi, ''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi, " & _
                "    LTRIM(std_Produkty.Nazev_Polozky + N' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N'') + ' ' + ISNULL(std_Produkty.Nazev2, '')) AS Nazev, " & _
                "    CASE WHEN isnull(Je_Zaokrouhleni,0)=0 THEN LTRIM(ISNULL(std_Produkty.Kod_Zbozi, '') + ' ' + ISNULL(std_Kontakty.JeDodavatel_Zkratka, '') + ' ' + ISNULL(std_Produkty_1.Kod_Zbozi, '') + ' ' + isnull(std_Produkty.Nazev_Polozky,'') + ' ' + ISNULL(std_Produkty.Nazev2, '') + ' ' + ISNULL(DOKLADY_Polozky.Nazev_2, N''))  ELSE 'Zaokrouhleni' END  AS Kod_Zbozi_Nazev, " & _
                "   DOKLADY_Polozky.Mnozstvi_Prijem , " & _
                "    DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej as Cena_Sklad , " & _
                "    Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)  as Obchodni_Marze , " & _
                "    CASE WHEN isnull(Cena_MJ_Nakupni,0)=0 OR isnull(Mnozstvi_Vydej,0)=0 THEN 100 ELSE  100 / (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej) *  (Cena_Celkem_PoSleve - (DOKLADY_Polozky.Cena_MJ_Nakupni * Mnozstvi_Vydej)) END  as Obchodni_Marze_Procenta , " & _
                "    DOKLADY_Polozky.Cena_MJ , " & _
                "    DOKLADY_Polozky.Cena_Celkem , " & _
                "    DOKLADY_Polozky.Cena_MJ_PoSleve , " & _
                "    DOKLADY_Polozky.Cena_Celkem_PoSleve , " & _
                "    DOKLADY_Polozky.DPHSazba," & _
                "   DOKLADY_Polozky.Sleva_Procenta, " & _
                "    DOKLADY_Polozky.Sleva_Castka, " & _
                "    a_Ciselnik.Val_3 AS MJ_Zkratka, " & _
                "    DOKLADY_Prijemky.Cislo as CisloVydejky , " & _
                "   DOKLADY_Polozky.Poznamka, " & _
                "   '' as Stav" & _
                " FROM " & _
                "      DOKLADY_Polozky with (nolock) " & _
                "           LEFT OUTER JOIN " & _
                "           SKLAD_PRODUKTY  with (nolock) ON SKLAD_Produkty.ID = DOKLADY_Polozky.ID_Produkt " & _
                "           LEFT OUTER JOIN " & _
                "           std_Produkty std_Produkty_1  with (nolock) ON std_Produkty_1.ID = SKLAD_Produkty.ID " & _
                "           LEFT OUTER JOIN " & _
                "           std_Kontakty  with (nolock) ON SKLAD_Produkty.ID_Dodavatel = std_Kontakty.ID " & _
                "           LEFT OUTER JOIN " & _
                "           DOKLADY_Prijemky  with (nolock) ON DOKLADY_Polozky.ID_Prijemka = DOKLADY_Prijemky.ID " & _
                "           LEFT OUTER JOIN " & _
                "           a_Ciselnik  with (nolock) ON DOKLADY_Polozky.ID_MJednotka = a_Ciselnik.ID " & _
                "           LEFT OUTER JOIN " & _
                "           std_Produkty  with (nolock) ON SKLAD_Produkty.ID_Parent = std_Produkty.ID " & _
                "           LEFT OUTER JOIN " & _
                "           DOKLADY_Polozky_Typy with (nolock) ON DOKLADY_Polozky.ID_Typ = DOKLADY_Polozky_Typy.ID "
            ' The base query is wrapped in layers of SELECT * FROM (...). Each layer adds one
            ' condition to computed columns: the source filter, then excluding rounding rows, then
            ' sorting by the computed Kod_Zbozi. The same @IDDoklad parameter serves both source
            ' kinds.
            Select Case iTypZobrazeni
                Case NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_Doklad=@IDDoklad"
                Case NETCore.Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
                    sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE ID_DodaciList=@IDDoklad"
            End Select
            sSQL = "SELECT * FROM (" & sSQL & ") DTBL WHERE isnull(Je_Zaokrouhleni,0)=0 "
            sSQL = "SELECT * FROM (" & sSQL & ") DTBLORDER ORDER BY  Kod_Zbozi Asc "
            cmd = New Data.SqlClient.SqlCommand(sSQL, NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@IDDoklad", iIDDoklad)
            Dim rd As Data.SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim ditem As UltraListViewItem
            lstItems.Items.Clear()
            Do While rd.Read
                ' The key is "K_" followed by the row ID, which keeps it unique per document item.
                ' The display value is the code text built by the query.
                ditem = lstItems.Items.Add("K_" & CStr(rd.Item("ID")))
                ditem.Value = rd.Item("Kod_Zbozi") & ""
                ditem.SubItems.Item("KodProduktu").Value = ""
                ditem.SubItems.Item("KodProduktu").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                ditem.SubItems.Item("Nazev").Value = rd.Item("Nazev") & ""
                ' Quantity and prices are stored as formatted text, for example 2 shown as "2.00".
                ' ValidateForm and ShowTotalFinalPrice read them back through cSysnum, so any
                ' change to these formats affects those methods.
                ditem.SubItems.Item("Mnozstvi").Value = Format(NETCore.Database.cSysnum(rd.Item("Mnozstvi_Prijem") & ""), "#0.00")
                ditem.SubItems.Item("Mnozstvi").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                ditem.SubItems.Item("CenaMJ").Value = Format(NETCore.Database.cSysnum(rd.Item("Cena_MJ_PoSleve") & ""), "# ### ##0.00")
                ditem.SubItems.Item("CenaMJ").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                ditem.SubItems.Item("CenaCelkem").Value = Format(NETCore.Database.cSysnum(rd.Item("Cena_Celkem_PoSleve") & ""), "# ### ##0.00")
                ditem.SubItems.Item("CenaCelkem").Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                ' These hidden subitems carry the IDs that validation and pricing read from the
                ' checked items.
                ditem.SubItems.Item("ID").Value = Val(rd.Item("ID") & "")
                ditem.SubItems.Item("ID_SkladKarta").Value = Val(rd.Item("ID_SkladKarta") & "")
                ditem.SubItems.Item("ID_Produkt").Value = Val(rd.Item("ID_Produkt") & "")

                ' Every loaded item starts checked. The loop below may uncheck or disable some of
                ' them.
                ditem.CheckState = CheckState.Checked
            Loop
            Core.NETCore.Database.Close(rd, cmd)
            Dim zustatek As Double
            For c = 0 To lstItems.Items.Count - 1

                ' Compares the value returned for the item's ID with its listed quantity. With
                ' quantity 5: a return of 0 keeps the item checked, 2 unchecks it and shows the
                ' warning icon, and 5 or more unchecks it and disables it, so SellAll will not
                ' check it again.
                zustatek = NETCore.Doklady.Vydane.Doklad.HasDobropisItem(lstItems.Items(c).SubItems.Item("ID").Value)
                If zustatek = 0 Then
                    lstItems.Items(c).CheckState = CheckState.Checked
                ElseIf zustatek < NETCore.Database.cSysnum(lstItems.Items(c).SubItems.Item("Mnozstvi").Value & "") Then
                    lstItems.Items(c).Appearance.Image = My.Resources.Resources.Warning_16
                    lstItems.Items(c).CheckState = CheckState.Unchecked
                ElseIf zustatek >= NETCore.Database.cSysnum(lstItems.Items(c).SubItems.Item("Mnozstvi").Value & "") Then
                    lstItems.Items(c).Enabled = False
                    lstItems.Items(c).CheckState = CheckState.Unchecked
                End If
            Next
        Catch ex As Exception
            ' This error reporting pattern repeats in every method: with the Events interface type
            ' the error is logged as an event, otherwise it is shown in a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        End Try
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.Default
        Core.NETCore.UserInterface.MainForm.GetNew.SetCursor(Cursors.Default)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only an OK close is validated. A failed validation cancels the close and resets
    ''' DialogResult, so the dialog stays open for the user to adjust the selection.
    ''' </summary>
    Private Sub frmCopyDokladOptions_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = False Then
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub
    ''' <summary>
    ''' Funkce, která ověří, jestli jsou k dispozici dostatečné zásoby. Zároveň ověří, že je vybraná položka.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Try
            Dim ok As Boolean = False
            ' Only items with a stock card ID above 0 and a positive quantity are checked against
            ' stock. The first checked item whose available amount (MJDispozice) is below its
            ' quantity gets marked, the message is shown, and the function returns False straight
            ' away.
            For i = 0 To lstItems.CheckedItems.Count - 1
                Dim idskladkarta As Integer = -1
                Dim mnozstvi As Double = 0

                idskladkarta = Val(lstItems.CheckedItems(i).SubItems("ID_SkladKarta").Value & "")

                mnozstvi = NETCore.Database.cSysnum(lstItems.CheckedItems(i).SubItems("Mnozstvi").Value & "")

                If idskladkarta > 0 And mnozstvi > 0 Then
                    Dim zst As NETCore.Sklad.SkladoveKarty.ZustatekSkladoveKarty = NETCore.Sklad.SkladoveKarty.Karta.MJZustatek(idskladkarta)


                    If zst.MJDispozice < mnozstvi Then
                        lstItems.CheckedItems(i).Appearance.Image = My.Resources.Resources.Warning_16
                        lstItems.CheckedItems(i).SubItems("Mnozstvi").Appearance.ForeColor = Color.Crimson
                        ok = True
                    End If
                End If

                If ok Then
                    MsgBox(Translator.LocalizedStringByKey("<LS:2495#>"), MsgBoxStyle.Exclamation)
                    ValidateForm = False
                    Exit Function
                End If
            Next
            ' With nothing checked, the user confirms with Yes or No whether to continue. Yes lets
            ' the dialog close with OK.
            If lstItems.CheckedItems.Count = 0 Then
                If MsgBox(Translator.LocalizedStringByKey("<LS:2496#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ValidateForm = True
                Else
                    ValidateForm = False
                End If
            Else
                ValidateForm = True
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Any exception during validation blocks the OK close.
            ValidateForm = False
        End Try
    End Function
    ''' <summary>
    ''' Setting RecountSopped during the bulk change stops each item's ItemCheckStateChanged from
    ''' recalculating the totals. A single recalculation runs afterwards. SellAll skips disabled
    ''' items, while SellNone unchecks all of them.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "SellAll"
                RecountSopped = True
                For Each item As UltraListViewItem In Me.lstItems.Items
                    If item.Enabled = True Then : item.CheckState = CheckState.Checked : End If
                Next
                RecountSopped = False
                ShowTotalFinalPrice()
            Case "SellNone"
                RecountSopped = True
                For Each item As UltraListViewItem In Me.lstItems.Items
                    item.CheckState = CheckState.Unchecked
                Next
                RecountSopped = False
                ShowTotalFinalPrice()
        End Select
    End Sub
    ''' <summary>
    ''' Only this handler recalculates the total. optCenaPrirazkou_CheckedChanged updates just the
    ''' enabled state of the percentage box.
    ''' </summary>
    Private Sub optCenaStandart_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCenaStandart.CheckedChanged
        SetTlacitka()
        ShowTotalFinalPrice()
    End Sub
    ''' <summary>
    ''' The markup percentage can only be edited while the markup option is selected.
    ''' </summary>
    Private Sub SetTlacitka()
        If optCenaStandart.Checked Then
            nmProcenta.Enabled = False
        Else
            nmProcenta.Enabled = True
        End If
    End Sub
    Private Sub optCenaPrirazkou_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCenaPrirazkou.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' A cancelled pick (0 or less) keeps the current customer. A new customer changes the standard
    ''' prices, so the total is recomputed. The rebilling defaults are not read again.
    ''' </summary>
    Private Sub btnZmenitZakaznika_Click(sender As System.Object, e As System.EventArgs) Handles btnZmenitZakaznika.Click
        Dim idp As Integer = NETCore.Partneri.Partner.GetNew.List
        If idp > 0 Then
            iIDPartner = idp
            SetCaption()
            ShowTotalFinalPrice()
        End If
    End Sub
    ''' <summary>
    ''' This flag suppresses ShowTotalFinalPrice. It is True from construction until the end of the
    ''' constructor, and again while SellAll or SellNone runs.
    ''' </summary>
    Private RecountSopped As Boolean = True
    ''' <summary>
    ''' Sums over the checked items only and shows a progress bar, with DoEvents after each item so
    ''' the bar repaints. Markup example: unit price 100, 10 %, quantity 2 gives 100 × 1.1 × 2 = 220
    ''' without VAT. The amount with VAT is the Celkem of NUMERIC_DPH_Vypocet for that amount at the
    ''' item's rate using the standard method.
    ''' </summary>
    Private Sub ShowTotalFinalPrice()
        If RecountSopped = True Then Exit Sub
        Try
            Me.pgPrepocet.Visible = True
            ' The bar's range is the number of checked items, and each step sets the position to i
            ' + 1.
            pgPrepocet.Maximum = lstItems.CheckedItems.Count
            Dim valueCelkemBezDPH As Double = 0
            Dim valueCelkemSDPH As Double = 0
            Dim IDSkladKarta As Integer
            Dim jednotkovaCena As Double
            Dim Mnozstvi As Double
            Dim IDProduktu As Integer

            Dim dphSazba As Double

            For i = 0 To lstItems.CheckedItems.Count - 1
                pgPrepocet.Value = i + 1
                System.Windows.Forms.Application.DoEvents()

                jednotkovaCena = 0

                IDSkladKarta = -1
                IDProduktu = Val(lstItems.CheckedItems(i).SubItems.Item("ID_Produkt").Value & "")
                ' The rate of the item's product group, as the slip created from this dialog gets it.
                dphSazba = NETCore.Produkty.Skupina.DPHSazba(NETCore.Produkty.Produkt.IDSkupina(IDProduktu)).Sazba

                ' The markup is based on the discounted unit price shown in the list. The standard
                ' option below ignores this price and uses the customer's selling price for the
                ' product.
                jednotkovaCena = NETCore.Database.cSysnum(lstItems.CheckedItems(i).SubItems.Item("CenaMJ").Value & "")

                Mnozstvi = NETCore.Database.cSysnum(lstItems.CheckedItems(i).SubItems.Item("Mnozstvi").Value & "")
                If optCenaPrirazkou.Checked = True Then
                    valueCelkemBezDPH = valueCelkemBezDPH + (jednotkovaCena * CType(Decimal.Add(1, nmProcenta.Value / 100), Double) * Mnozstvi)
                    valueCelkemSDPH = valueCelkemSDPH + CoreOld.NUMERIC_DPH_Vypocet(jednotkovaCena * CType(Decimal.Add(1, nmProcenta.Value / 100), Double) * Mnozstvi, dphSazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).Celkem
                ElseIf optCenaStandart.Checked = True Then
                    ' Customer price example: selling price 50 and quantity 3 add 150 to the total
                    ' without VAT. The price is looked up twice per item, once for each total.
                    valueCelkemBezDPH = valueCelkemBezDPH + (NETCore.Ceny.Prodejni.Zakaznika.Cena(iIDPartner, IDProduktu).CenaProdejni * Mnozstvi)

                    valueCelkemSDPH = valueCelkemSDPH + CoreOld.NUMERIC_DPH_Vypocet(NETCore.Ceny.Prodejni.Zakaznika.Cena(iIDPartner, IDProduktu).CenaProdejni * Mnozstvi, dphSazba, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).Celkem
                End If
            Next
            Me.lblCelkemBezDPH.Text = Format(valueCelkemBezDPH, "# ### ##0.00")
            Me.lblCelkemsDPH.Text = Format(valueCelkemSDPH, "# ### ##0.00")

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' The progress bar is hidden even when the calculation throws.
            Me.pgPrepocet.Visible = False
        End Try

    End Sub
    ''' <summary>
    ''' Editing the percentage updates the total at once, unless RecountSopped is set.
    ''' </summary>
    Private Sub nmProcenta_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nmProcenta.ValueChanged
        ShowTotalFinalPrice()
    End Sub

    Private Sub lstItems_ItemActivated(sender As System.Object, e As Infragistics.Win.UltraWinListView.ItemActivatedEventArgs) Handles lstItems.ItemActivated

    End Sub

    ''' <summary>
    ''' Fires for every check change, so each single click on an item recalculates the total.
    ''' </summary>
    Private Sub lstItems_ItemCheckStateChanged(sender As System.Object, e As Infragistics.Win.UltraWinListView.ItemCheckStateChangedEventArgs) Handles lstItems.ItemCheckStateChanged
        ShowTotalFinalPrice()
    End Sub
End Class
