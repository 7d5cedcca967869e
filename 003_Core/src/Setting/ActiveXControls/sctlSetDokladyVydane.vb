' Settings panel for issued documents. LoadSetting fills the combos, then copies stored values
' from SettingForDokladyFakturace, SettingForAutomatickePolozky and SettingForBankaPokladnaUhrady
' into the controls. SaveSetting, through Ulozit_Ostatni, writes the same controls back to the
' same properties. LoadSetting has to run before SaveSetting, because saving reads SelectedItem
' from combos that only loading fills and selects. Per-currency rounding sits outside that pair:
' NacistMeny loads a grid of currencies joined with their rounding rows, and every cell edit in
' that grid goes straight to the database.
Namespace Setting.ActiveXControls
Public Class sctlSetDokladyVydane

#Region "12. Proměnné."
    ''' <summary>
    ''' Backing value for SettingChanged; it starts as False.
    ''' </summary>
    Dim iSettingChange As Boolean = False  'Indikuje, zda nastala v rámci uživatelských settings nějáká změna
#End Region

#Region "0. Konstuktor"

    ''' <summary>
    ''' Both currency labels show the abbreviation of the main trading currency. It is read once
    ''' here, so the labels keep that text for the life of the instance.
    ''' </summary>
    Sub New()
        InitializeComponent()
        lblMena1.Text = Core.NETCore.WorldRegions.Currency.Currency(Core.Setting.SettingForMenaKurz.HlavniObchodniMena).Zkratka
        lblMena2.Text = lblMena1.Text
    End Sub

#End Region

#Region "3. Vlastnosti AllowSave pro tento control "
    ''' <summary>
    ''' Returns True unconditionally, so this panel sets no condition on saving.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property
#End Region

#Region "11.2 SettingChange - event"
    Public Event SettingChange()
#End Region

#Region "11.1 SettingChanged - čte informaci, zdali nastala změna"
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property
#End Region

#Region "5. SaveSetting() - externí volání . Uložení nastavení"
    ''' <summary>
    ''' The currency rounding grid is not part of this save, because grdMeny_CellChange has already
    ''' written each of its edits.
    ''' </summary>
    Public Sub SaveSetting()
        Ulozit_Ostatni()
    End Sub
#End Region

#Region "6. LoadSetting() - externí volání. Načtení nastavení"
    Public Sub LoadSetting()

        ' This has to come first. The two rounding combos are matched against their items below,
        ' and those items exist only after Nacist_Zaklad adds them.
        Nacist_Zaklad()

        'Splatnost
        nm_Splatnost.Value = SettingForDokladyFakturace.Splatnost


        'Číselník zaokrouhlení na 100 kč - hodnota
        For i As Integer = 0 To CboZoakrouh_Celkem.Items.Count - 1
            ' Selects the first item whose DataValue equals the stored rounding value, read with
            ' index -1. If no item matches, SelectedIndex is left unchanged.
            If CboZoakrouh_Celkem.Items(i).DataValue = SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(-1) Then
                CboZoakrouh_Celkem.SelectedIndex = i
                Exit For
            End If
        Next

        'Číselník zaokrouhlení na 100 kč - typ
        For i As Integer = 0 To CboZoakrouh_Celkem_Typ.Items.Count - 1
            ' Same first-match selection for the rounding direction, compared by the stored
            ' RoundType value.
            If CboZoakrouh_Celkem_Typ.Items(i).DataValue = SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky_Typ(-1) Then
                CboZoakrouh_Celkem_Typ.SelectedIndex = i
                Exit For
            End If
        Next

        ' Both constant-symbol combos are filled from the same list with identical arguments,
        ' sorted by SortIndex ascending. This happens before their Text is set from the
        ' per-document-kind settings below.
        MdCore.df.CISELNIK_GetCiselnik(309, CboKonstFaktura, 1, -1, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        MdCore.df.CISELNIK_GetCiselnik(309, CboKonstDobropis, 1, -1, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)


        'Konstantní symbol na faktuře
        CboKonstFaktura.Text = SettingForDokladyFakturace.KonstantniSymbol(Doklady.Enums.Druhy.Faktura)

        'Konstantní symbol na dobropisu
        CboKonstDobropis.Text = SettingForDokladyFakturace.KonstantniSymbol(Doklady.Enums.Druhy.Dobropis)

        'Checky
        ChkNovaSluzba.Checked = SettingForDokladyFakturace.NabidnoutPridaniPolozkySluzba
        ' This checkbox belongs to SettingForAutomatickePolozky, not to the invoicing settings
        ' like its neighbours.
        ChkAutoPolozky.Checked = SettingForAutomatickePolozky.PouzivatAutomatickePolozky
        'Combo Dodací list
        Core.Printing.UI.GetList_AvailableDocs(10, CboDodaciList, SettingForDokladyFakturace.TiskopisDodacihoListu, False)
        'Nákladové listy
        ChkTiskNakList.Checked = SettingForDokladyFakturace.VytvoritNakladovyList
        'Štítek
        ChkTiskStitek.Checked = SettingForDokladyFakturace.TisknoutStitek
        'Pohledávky
        chkSavePohledavkyInfo.Checked = SettingForDokladyFakturace.UkladatDoDokladuAktualniStavPohledavek
        chkSaveBonusPointsInfo.Checked = SettingForDokladyFakturace.UkladatDoDokladuAktualniStavBonusovychBodu
        chkUpdatePrice.Checked = SettingForDokladyFakturace.AktualizovatProdejniCenuProVydejku
        chkOpravneniPriZmeneCeny.Checked = SettingForDokladyFakturace.OpravneniProZmenuCeny
        chkStornoDoklady_BeznaRada.Checked = SettingForDokladyFakturace.StornoDokladyVeStandartniRadeDokladu
        ChkZakazatExpedici.Checked = SettingForDokladyFakturace.ZakazatExpedici
        chkDUZPAktualni.Checked = SettingForDokladyFakturace.DnesniDUZP

        ' The receivables tolerances (days after due date, amount) and the start date are loaded
        ' as stored, with no conversion.
        nmTolerPoSplatnosti.Value = SettingForDokladyFakturace.PohledavkyToleranceSplatnost
        nmeTolerancePoSplatnostiCastka.Value = SettingForDokladyFakturace.PohledavkyToleranceCastka
        DT_PocatecniDatumProVytvareniPohledavek.Value = SettingForDokladyFakturace.PohledavkyPocatecniDatumProReseni


        ' The payment tolerances come from SettingForBankaPokladnaUhrady, and Ulozit_Ostatni
        ' writes them back there.
        nm_TolUhradMinus.Value = SettingForBankaPokladnaUhrady.UhradaToleranceMinus
        nm_TolUhradPlus.Value = SettingForBankaPokladnaUhrady.UhradaTolerancePlus

        chkBlokovatVydejky.Checked = SettingForDokladyFakturace.Kredit_BlokovatVydejky
        chkBlokovatFaktury.Checked = SettingForDokladyFakturace.Kredit_BlokovatFaktury

    End Sub
#End Region


#Region "8. Procedura Uložení Ostatní"
    ''' <summary>
    ''' Mirror of LoadSetting: each control is written to the property it was loaded from. Each of
    ''' CboZoakrouh_Celkem, CboZoakrouh_Celkem_Typ and CboDodaciList must have a selected item.
    ''' Otherwise SelectedItem is Nothing and reading DataValue throws partway through, after some
    ''' settings are already written.
    ''' </summary>
    Private Sub Ulozit_Ostatni()

        'Splatnost
        SettingForDokladyFakturace.Splatnost = nm_Splatnost.Value

        'Číselník zaokrouhlení na 100 kč - hodnota (pro celkovou částku)
        SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky(-1) = CboZoakrouh_Celkem.SelectedItem.DataValue
        ' Uses the same index -1 that LoadSetting reads, so load and save address the same entry.
        SettingForDokladyFakturace.ZaokrouhleniCelkoveCastky_Typ(-1) = CboZoakrouh_Celkem_Typ.SelectedItem.DataValue

        'Konstntní symbol na faktuře
        SettingForDokladyFakturace.KonstantniSymbol(Core.Doklady.Enums.Druhy.Faktura) = CboKonstFaktura.Text

        'Konstantní symbol na dobropisu
        SettingForDokladyFakturace.KonstantniSymbol(Core.Doklady.Enums.Druhy.Dobropis) = CboKonstDobropis.Text

        'Checky
        SettingForDokladyFakturace.NabidnoutPridaniPolozkySluzba = ChkNovaSluzba.Checked
        ' Goes to SettingForAutomatickePolozky, matching where LoadSetting read it.
        SettingForAutomatickePolozky.PouzivatAutomatickePolozky = ChkAutoPolozky.Checked
        'Combo Dodací list
        SettingForDokladyFakturace.TiskopisDodacihoListu = CboDodaciList.SelectedItem.DataValue
        'Nákladové listy
        SettingForDokladyFakturace.VytvoritNakladovyList = ChkTiskNakList.Checked
        'Štítek
        SettingForDokladyFakturace.TisknoutStitek = ChkTiskStitek.Checked
        'Pohledávky
        SettingForDokladyFakturace.UkladatDoDokladuAktualniStavPohledavek = chkSavePohledavkyInfo.Checked
        SettingForDokladyFakturace.UkladatDoDokladuAktualniStavBonusovychBodu = chkSaveBonusPointsInfo.Checked
        SettingForDokladyFakturace.AktualizovatProdejniCenuProVydejku = chkUpdatePrice.Checked
        SettingForDokladyFakturace.OpravneniProZmenuCeny = chkOpravneniPriZmeneCeny.Checked
        SettingForDokladyFakturace.StornoDokladyVeStandartniRadeDokladu = chkStornoDoklady_BeznaRada.Checked
        SettingForDokladyFakturace.ZakazatExpedici = ChkZakazatExpedici.Checked
        SettingForDokladyFakturace.DnesniDUZP = chkDUZPAktualni.Checked


        ' Numeric and date values are stored exactly as the editors hold them.
        SettingForDokladyFakturace.PohledavkyToleranceSplatnost = nmTolerPoSplatnosti.Value
        SettingForDokladyFakturace.PohledavkyToleranceCastka = nmeTolerancePoSplatnostiCastka.Value
        SettingForDokladyFakturace.PohledavkyPocatecniDatumProReseni = DT_PocatecniDatumProVytvareniPohledavek.Value

        ' The payment tolerances return to SettingForBankaPokladnaUhrady.
        SettingForBankaPokladnaUhrady.UhradaToleranceMinus = nm_TolUhradMinus.Value
        SettingForBankaPokladnaUhrady.UhradaTolerancePlus = nm_TolUhradPlus.Value

        ' The two credit-blocking flags are saved independently, so any combination of the two is
        ' allowed.
        SettingForDokladyFakturace.Kredit_BlokovatVydejky = chkBlokovatVydejky.Checked
        SettingForDokladyFakturace.Kredit_BlokovatFaktury = chkBlokovatFaktury.Checked

    End Sub
#End Region

#Region "7. Procedura Načtení základních proměnných"
    ''' <summary>
    ''' Adds the fixed choices for the overall rounding combos: eight RoundStyle values from no
    ''' rounding up to thousands, and three RoundType directions. DataValue holds the enum and the
    ''' text is what the user sees. Items are added without clearing first.
    ''' </summary>
    Private Sub Nacist_Zaklad()

        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Nezaokrouhlovat, "Nezaokrouhlovat")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_0001, "0.000")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_001, "0.00")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_01, "0.0")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_1, "1")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_10, "10")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_100, "100")
        CboZoakrouh_Celkem.Items.Add(Core.NumericFunctions.Enums.RoundStyle.Na_1000, "1000")

        CboZoakrouh_Celkem_Typ.Items.Add(Core.NumericFunctions.Enums.RoundType.Up, "Nahoru")
        CboZoakrouh_Celkem_Typ.Items.Add(Core.NumericFunctions.Enums.RoundType.Down, "Dolů")
        CboZoakrouh_Celkem_Typ.Items.Add(Core.NumericFunctions.Enums.RoundType.Math, "Matematicky")

        ' This call also loads the per-currency grid, so LoadSetting is what populates it.
        NacistMeny()

    End Sub
#End Region

    ''' <summary>
    ''' Builds the value lists that act as drop-down editors in grdMeny, then loads the grid. Both
    ''' lists are cleared first, so a repeated call replaces their items instead of duplicating
    ''' them.
    ''' </summary>
    Private Sub NacistMeny()
        Try
            cboZpusob.Items.Clear()
            ' -1 ("Nenastaveno") is the code the query below returns for a currency with no
            ' rounding row, so such currencies show as not set.
            cboZpusob.Items.Add(-1, "Nenastaveno")
            cboZpusob.Items.Add(1, "Nahoru")
            cboZpusob.Items.Add(2, "Dolů")
            cboZpusob.Items.Add(3, "Matematicky")

            cboHodnota.Items.Clear()
            ' These integers are the codes stored in ID_Hodnota, and the text is only for display.
            ' Changing a number therefore changes what is written to the table.
            cboHodnota.Items.Add(-1, "Nenastaveno")
            cboHodnota.Items.Add(0, "Nezaokrouhlit")
            cboHodnota.Items.Add(-1000, "0.000")
            cboHodnota.Items.Add(-100, "0.00")
            cboHodnota.Items.Add(1, "0.0")
            cboHodnota.Items.Add(3, "1")
            cboHodnota.Items.Add(4, "10")
            cboHodnota.Items.Add(5, "100")
            cboHodnota.Items.Add(6, "1000")

            ' Returns one row per currency from the list filtered by CiselnikID, in SortIndex
            ' order. The LEFT JOIN keeps currencies that have no rounding row, and isnull turns
            ' their missing codes into -1. The vbTab pieces only pad the SQL text.
            grdMeny.LoadData("SELECT" & vbTab & vbTab & vbTab & "a_Ciselnik.ID, " &
                             vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "a_Ciselnik.Val_2 as Mena, " &
                             vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(GLOBAL_Meny_Zaokrouhleni.ID_Hodnota,-1) as Hodnota, " &
                             vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(GLOBAL_Meny_Zaokrouhleni.ID_Zpusob,-1) as Zpusob FROM" &
                             vbTab & vbTab & vbTab & "a_Ciselnik with (nolock) " &
                             vbTab & vbTab & vbTab & vbTab & vbTab & "LEFT JOIN " &
                             vbTab & vbTab & vbTab & vbTab & vbTab & "GLOBAL_Meny_Zaokrouhleni ON GLOBAL_Meny_Zaokrouhleni.ID_Mena=a_Ciselnik.ID WHERE" &
                             vbTab & vbTab & "CiselnikID=19 ORDER BY SortIndex ", False)


        Catch exc As Exception
            ' Any failure while filling is shown to the user, and the panel keeps whatever was
            ' loaded before the error.
            MsgBox(exc.ToString, MsgBoxStyle.Exclamation, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Stores one currency's rounding in GLOBAL_Meny_Zaokrouhleni on every cell change.
    ''' </summary>
    Private Sub grdMeny_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMeny.CellChange
        ' Commits the edited cell into the row, so the Cells(...).Value reads below see the new
        ' choice and not the previous one.
        e.Cell.Row.Update()
        Dim _cmd As New SqlClient.SqlCommand

        _cmd.Connection = Core.NETCore.Database.Connection
        Try
            Dim Zaokrouhlovat As Integer
            Dim Zaokrouhlit As Integer
            Dim ID As Integer
            Zaokrouhlovat = e.Cell.Row.Cells("Zpusob").Value
            Zaokrouhlit = e.Cell.Row.Cells("Hodnota").Value
            ID = e.Cell.Row.Cells("ID").Value
            ' Example: Zpusob 2 ("Dolů") with Hodnota -1 passes because 2 > 0, so the row is
            ' replaced with 2 and -1. Zpusob -1 with Hodnota 0 fails both tests, so only the
            ' delete runs and the currency goes back to "Nenastaveno".
            If Zaokrouhlit > 0 Or Zaokrouhlovat > 0 Then
                ' Running the delete before the insert in one batch leaves exactly one row for the
                ' currency, so repeated edits never accumulate duplicates.
                _cmd.CommandText = "   DELETE" & vbTab & "GLOBAL_Meny_Zaokrouhleni WHERE ID_Mena=@ID INSERT  INTO GLOBAL_Meny_Zaokrouhleni (ID_Mena, ID_Zpusob, ID_Hodnota)  SELECT @ID, @Zpusob, @Hodnota"
                _cmd.Parameters.AddWithValue("@ID", ID)
                _cmd.Parameters.AddWithValue("@Zpusob", Zaokrouhlovat)
                _cmd.Parameters.AddWithValue("@Hodnota", Zaokrouhlit)
            Else
                _cmd.CommandText = "DELETE" & vbTab & "GLOBAL_Meny_Zaokrouhleni WHERE ID_Mena=@ID"
                _cmd.Parameters.AddWithValue("@ID", e.Cell.Row.Cells("ID").Value)
            End If
            _cmd.ExecuteNonQuery()


        Catch exc As Exception
            ' Database errors are shown in a message box and not rethrown.
            MsgBox(exc.ToString, MsgBoxStyle.Exclamation, Nothing)
        Finally
            ' Runs on success and on failure, handing the command to Database.Close.
            Core.NETCore.Database.Close(_cmd)
        End Try
    End Sub


    ''' <summary>
    ''' Hides the ID column and makes Mena read-only. Zpusob and Hodnota are bound to cboZpusob and
    ''' cboHodnota, so stored codes display as their texts and can only be picked from those lists.
    ''' A single click enters edit mode.
    ''' </summary>
    Private Sub grdMeny_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMeny.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        e.Layout.Override.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditorDisplay
        With e.Layout.Bands(0)
            ' Column 0 is a_Ciselnik.ID, the first column of the query. It stays in the row, and
            ' CellChange still reads it by name.
            .Columns(0).Hidden = True
            .Columns("Mena").Width = 70
            .Columns("Zpusob").Width = 150
            .Columns("Hodnota").Width = 150
            .Columns("Zpusob").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Columns("Hodnota").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Columns("Zpusob").EditorComponent = cboZpusob
            .Columns("Hodnota").EditorComponent = cboHodnota
            .Columns("Zpusob").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .Columns("Hodnota").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .Columns("Mena").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        End With
    End Sub

    Private Sub cboHodnota_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHodnota.ValueChanged
    End Sub

    Private Sub cboZpusob_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZpusob.ValueChanged
    End Sub

End Class
End Namespace
