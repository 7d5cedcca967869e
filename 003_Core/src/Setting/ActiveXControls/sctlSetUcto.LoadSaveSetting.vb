' Loads and saves the per-`iIDStredisko` posting settings held in `Predkontace.DefaultInstance`,
' and shows them in account pickers, option buttons and check boxes. `LoadSetting` fills
' `cboStredisko`, then `Nacist` copies every stored value into its control. `Ulozit` copies the
' control values back and calls `Save`. Picking another `cboStredisko` item saves the screen under
' the old `iIDStredisko`, switches the id and reloads. The `Loaded` flag stops that save while
' values are being loaded. Four option handlers keep the received-invoice side and the
' issued-invoice side from being the same.
Imports Core.Ucto
Imports Core.Ucto.Enums
Imports Core.Ucto.Nastaveni

Namespace Setting.ActiveXControls
Partial Public Class sctlSetUcto
    Inherits System.Windows.Forms.UserControl

#Region "Public"
    ''' <summary>
    ''' Always `True`, so the host may save this page at any time.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Delegate Sub SettingChangeEventHandler()

    ''' <summary>
    ''' Reports the `iSettingChange` flag as it stands; nothing in this property sets or clears it.
    ''' </summary>
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' Order matters: `SetTlacitka` reads `cboStredisko.SelectedItem`, so the list has to be filled
    ''' before it runs, and `Nacist` loads the values for whatever `iIDStredisko` currently holds.
    ''' </summary>
    Public Sub LoadSetting()

        ' The `-1` passed here is the same value `SetTlacitka` tests when it decides to disable
        ' `tbStrediskove`.
        Core.NETCore.Strediska.UI.LoadList_Strediska(cboStredisko, -1)
        Nacist()
        SetTlacitka()

    End Sub

    ''' <summary>
    ''' Writes every control back and persists the whole set through `Ulozit`, which ends with
    ''' `Predkontace.DefaultInstance.Save()`.
    ''' </summary>
    Public Sub SaveSetting()

        Ulozit()

    End Sub
#End Region

#Region "Privátní"
    ''' <summary>
    ''' Reads each setting for the current `iIDStredisko` into its control. Pickers get the stored
    ''' account through `Init`, and the sub-controls load themselves through their own `Nacist`.
    ''' </summary>
    Private Sub Nacist()
        ' While `Loaded` is `False`, `cboStredisko_ValueChanged` exits at once. Any value change
        ' fired during loading therefore cannot run `Ulozit` and overwrite the stored settings
        ' with half-loaded screen values.
        Loaded = False

        UCT_FakturaVydana.Init(Predkontace.DefaultInstance.FakturyVydane(iIDStredisko))
        UCT_FakturaVydana_DPH.Init(Predkontace.DefaultInstance.FakturyVydaneDPH(iIDStredisko))

        UCT_ZalohaPrijata_Sluzby.Init(Predkontace.DefaultInstance.ZalohyPrijate_Sluzby(iIDStredisko))
        UCT_ZalohaZaplacena_Sluzby.Init(Predkontace.DefaultInstance.ZalohyZaplacene_Sluzby(iIDStredisko))

        UCT_ZalohaPrijata_Zbozi.Init(Predkontace.DefaultInstance.ZalohyPrijate_Zbozi(iIDStredisko))
        UCT_ZalohaZaplacena_Zbozi.Init(Predkontace.DefaultInstance.ZalohyZaplacene_Zbozi(iIDStredisko))

        UCT_ZalohaPrijata_Investice.Init(Predkontace.DefaultInstance.ZalohyPrijate_Investice(iIDStredisko))
        UCT_ZalohaZaplacena_Investice.Init(Predkontace.DefaultInstance.ZalohyZaplacene_Investice(iIDStredisko))

        UCT_ZalohaPrijata_DPH.Init(Predkontace.DefaultInstance.ZalohyPrijate_DPH(iIDStredisko))
        UCT_ZalohaZaplacena_DPH.Init(Predkontace.DefaultInstance.ZalohyZaplacene_DPH(iIDStredisko))

        UCT_FakturaPrijata.Init(Predkontace.DefaultInstance.FakturyPrijate(iIDStredisko))
        UCT_FakturaPrijata_DPH.Init(Predkontace.DefaultInstance.FakturyPrijateDPH(iIDStredisko))
        ' Only `DL` and `MD` are handled; any other stored value leaves both option buttons as
        ' they were. Checking a button here fires its `CheckedChanged` handler.
        Select Case Predkontace.DefaultInstance.FakturyPrijateStrana(iIDStredisko)
            Case StranaUctu.DL
                Opt_DL_PrijateFaktury.Checked = True
            Case StranaUctu.MD
                Opt_MD_PrijateFaktury.Checked = True
        End Select

        ' The issued side is loaded after the received side, so its handler can still change the
        ' received side. For example, if both are stored as `MD`, checking `Opt_MD_VydaneFaktury`
        ' makes its handler check `Opt_DL_PrijateFaktury`.
        Select Case Predkontace.DefaultInstance.FakturyVydaneStrana(iIDStredisko)
            Case StranaUctu.DL
                Opt_DL_VydaneFaktury.Checked = True
            Case StranaUctu.MD
                Opt_MD_VydaneFaktury.Checked = True
        End Select

        UCT_Pokladna.Init(Predkontace.DefaultInstance.Pokladna(iIDStredisko))
        UCT_Pokladna_DPH.Init(Predkontace.DefaultInstance.PokladnaDPH(iIDStredisko))

        UCT_Banka.Init(Predkontace.DefaultInstance.Banka(iIDStredisko))

        UCT_Sklad.Init(Predkontace.DefaultInstance.Sklad(iIDStredisko))

        ' `Factoring`, `Zapocet`, `InterniDoklad` and `UcetProPrevod` are indexed by side as well
        ' as by `iIDStredisko`, so each has a separate `MD` picker and `DL` picker.
        UCT_FactoringMD.Init(Predkontace.DefaultInstance.Factoring(StranaUctu.MD, iIDStredisko))
        UCT_FactoringDL.Init(Predkontace.DefaultInstance.Factoring(StranaUctu.DL, iIDStredisko))

        UCZ_ZapocetMD.Init(Predkontace.DefaultInstance.Zapocet(StranaUctu.MD, iIDStredisko))
        UCZ_ZapocetDL.Init(Predkontace.DefaultInstance.Zapocet(StranaUctu.DL, iIDStredisko))

        UCT_InterniDokladMD.Init(Predkontace.DefaultInstance.InterniDoklad(StranaUctu.MD, iIDStredisko))
        UCT_InterniDokladDL.Init(Predkontace.DefaultInstance.InterniDoklad(StranaUctu.DL, iIDStredisko))

        UCT_VznikZavazkuPohledavkyMD.Init(Predkontace.DefaultInstance.UcetProPrevod(StranaUctu.MD, iIDStredisko))
        UCT_VznikZavazkuPohledavkyDL.Init(Predkontace.DefaultInstance.UcetProPrevod(StranaUctu.DL, iIDStredisko))

        ' The four item sub-controls receive `iIDStredisko`, while `Nastaveni_Predkontace_Banka1`
        ' and `Nastaveni_Predkontace_Uhrada1` below are called with no id.
        Nastaveni_Predkontace_Polozky_Nakup1.Nacist(iIDStredisko)
        Nastaveni_Predkontace_Polozky_Prijem1.Nacist(iIDStredisko)
        Nastaveni_Predkontace_Polozky_Vydej1.Nacist(iIDStredisko)
        Nastaveni_Predkontace_Polozky_Prodej1.Nacist(iIDStredisko)

        Nastaveni_Predkontace_Banka1.Nacist()

        Nastaveni_Predkontace_Uhrada1.Nacist()

        UCT_SmlouvaZavazek_MD.Init(Predkontace.DefaultInstance.SmlouvaZavazek_MD(iIDStredisko))
        UCT_SmlouvaZavazek_DL.Init(Predkontace.DefaultInstance.SmlouvaZavazek_DL(iIDStredisko))
        UCT_SmlouvaZavazek_MD_DPH.Init(Predkontace.DefaultInstance.SmlouvaZavazek_MD_DPH(iIDStredisko))
        UCT_SmlouvaZavazek_DL_DPH.Init(Predkontace.DefaultInstance.SmlouvaZavazek_DL_DPH(iIDStredisko))

        UCT_SmlouvaPohledavka_MD.Init(Predkontace.DefaultInstance.SmlouvaPohledavka_MD(iIDStredisko))
        UCT_SmlouvaPohledavka_DL.Init(Predkontace.DefaultInstance.SmlouvaPohledavka_DL(iIDStredisko))
        UCT_SmlouvaPohledavka_MD_DPH.Init(Predkontace.DefaultInstance.SmlouvaPohledavka_MD_DPH(iIDStredisko))
        UCT_SmlouvaPohledavka_DL_DPH.Init(Predkontace.DefaultInstance.SmlouvaPohledavka_DL_DPH(iIDStredisko))

        ' `Samozdnaneni_DPH` is read from the `Predkontace` type itself rather than from
        ' `DefaultInstance`, and `Ulozit` writes it the same way.
        chkSamozdaneni.Checked = Predkontace.Samozdnaneni_DPH(iIDStredisko)
        UCT_Samozdaneni_DPH_Vstup.Init(Predkontace.DefaultInstance.Samozdnaneni_DPH_UcetVstup(iIDStredisko))
        UCT_Samozdaneni_DPH_Vystup.Init(Predkontace.DefaultInstance.Samozdnaneni_DPH_UcetVystup(iIDStredisko))

        ChkUctovatDobropisyPresPomocnyUcet.Checked = Predkontace.DefaultInstance.Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni(iIDStredisko)
        UCT_VydanyDobropis_PomocnyUCet_DPH.Init(Predkontace.DefaultInstance.Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni_UCET(iIDStredisko))

        ' From here on, a `cboStredisko` change saves the current values before switching.
        Loaded = True
    End Sub
    ''' <summary>
    ''' Writes every control back under the current `iIDStredisko`, so it must run before that id
    ''' changes. Each picker's chosen account is taken from `Ucet.Ucet`.
    ''' </summary>
    Private Sub Ulozit()
        Predkontace.DefaultInstance.FakturyVydane(iIDStredisko) = UCT_FakturaVydana.Ucet.Ucet
        Predkontace.DefaultInstance.FakturyVydaneDPH(iIDStredisko) = UCT_FakturaVydana_DPH.Ucet.Ucet

        Predkontace.DefaultInstance.ZalohyPrijate_Zbozi(iIDStredisko) = UCT_ZalohaPrijata_Zbozi.Ucet.Ucet
        Predkontace.DefaultInstance.ZalohyZaplacene_Zbozi(iIDStredisko) = UCT_ZalohaZaplacena_Zbozi.Ucet.Ucet

        Predkontace.DefaultInstance.ZalohyPrijate_Sluzby(iIDStredisko) = UCT_ZalohaPrijata_Sluzby.Ucet.Ucet
        Predkontace.DefaultInstance.ZalohyZaplacene_Sluzby(iIDStredisko) = UCT_ZalohaZaplacena_Sluzby.Ucet.Ucet

        Predkontace.DefaultInstance.ZalohyPrijate_Investice(iIDStredisko) = UCT_ZalohaPrijata_Investice.Ucet.Ucet
        Predkontace.DefaultInstance.ZalohyZaplacene_Investice(iIDStredisko) = UCT_ZalohaZaplacena_Investice.Ucet.Ucet

        Predkontace.DefaultInstance.ZalohyPrijate_DPH(iIDStredisko) = UCT_ZalohaPrijata_DPH.Ucet.Ucet
        Predkontace.DefaultInstance.ZalohyZaplacene_DPH(iIDStredisko) = UCT_ZalohaZaplacena_DPH.Ucet.Ucet

        Predkontace.DefaultInstance.FakturyPrijate(iIDStredisko) = UCT_FakturaPrijata.Ucet.Ucet
        Predkontace.DefaultInstance.FakturyPrijateDPH(iIDStredisko) = UCT_FakturaPrijata_DPH.Ucet.Ucet
        ' Each side is stored as `MD` only when its `MD` option is checked; any other state,
        ' including neither button checked, is stored as `DL`.
        If Opt_MD_PrijateFaktury.Checked Then
            Predkontace.DefaultInstance.FakturyPrijateStrana(iIDStredisko) = StranaUctu.MD
        Else
            Predkontace.DefaultInstance.FakturyPrijateStrana(iIDStredisko) = StranaUctu.DL
        End If
        If Opt_MD_VydaneFaktury.Checked Then
            Predkontace.DefaultInstance.FakturyVydaneStrana(iIDStredisko) = StranaUctu.MD
        Else
            Predkontace.DefaultInstance.FakturyVydaneStrana(iIDStredisko) = StranaUctu.DL
        End If

        Predkontace.DefaultInstance.Pokladna(iIDStredisko) = UCT_Pokladna.Ucet.Ucet
        Predkontace.DefaultInstance.PokladnaDPH(iIDStredisko) = UCT_Pokladna_DPH.Ucet.Ucet

        Predkontace.DefaultInstance.Banka(iIDStredisko) = UCT_Banka.Ucet.Ucet

        Predkontace.DefaultInstance.Sklad(iIDStredisko) = UCT_Sklad.Ucet.Ucet

        Predkontace.DefaultInstance.Factoring(StranaUctu.MD, iIDStredisko) = UCT_FactoringMD.Ucet.Ucet
        Predkontace.DefaultInstance.Factoring(StranaUctu.DL, iIDStredisko) = UCT_FactoringDL.Ucet.Ucet

        Predkontace.DefaultInstance.Zapocet(StranaUctu.MD, iIDStredisko) = UCZ_ZapocetMD.Ucet.Ucet
        Predkontace.DefaultInstance.Zapocet(StranaUctu.DL, iIDStredisko) = UCZ_ZapocetDL.Ucet.Ucet

        Predkontace.DefaultInstance.InterniDoklad(StranaUctu.MD, iIDStredisko) = UCT_InterniDokladMD.Ucet.Ucet
        Predkontace.DefaultInstance.InterniDoklad(StranaUctu.DL, iIDStredisko) = UCT_InterniDokladDL.Ucet.Ucet

        Predkontace.DefaultInstance.UcetProPrevod(StranaUctu.MD, iIDStredisko) = UCT_VznikZavazkuPohledavkyMD.Ucet.Ucet
        Predkontace.DefaultInstance.UcetProPrevod(StranaUctu.DL, iIDStredisko) = UCT_VznikZavazkuPohledavkyDL.Ucet.Ucet

        Predkontace.DefaultInstance.SmlouvaZavazek_MD(iIDStredisko) = UCT_SmlouvaZavazek_MD.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaZavazek_DL(iIDStredisko) = UCT_SmlouvaZavazek_DL.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaZavazek_MD_DPH(iIDStredisko) = UCT_SmlouvaZavazek_MD_DPH.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaZavazek_DL_DPH(iIDStredisko) = UCT_SmlouvaZavazek_DL_DPH.Ucet.Ucet

        Predkontace.DefaultInstance.SmlouvaPohledavka_MD(iIDStredisko) = UCT_SmlouvaPohledavka_MD.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaPohledavka_DL(iIDStredisko) = UCT_SmlouvaPohledavka_DL.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaPohledavka_MD_DPH(iIDStredisko) = UCT_SmlouvaPohledavka_MD_DPH.Ucet.Ucet
        Predkontace.DefaultInstance.SmlouvaPohledavka_DL_DPH(iIDStredisko) = UCT_SmlouvaPohledavka_DL_DPH.Ucet.Ucet

        Predkontace.DefaultInstance.Samozdnaneni_DPH_UcetVstup(iIDStredisko) = UCT_Samozdaneni_DPH_Vstup.Ucet.Ucet
        Predkontace.DefaultInstance.Samozdnaneni_DPH_UcetVystup(iIDStredisko) = UCT_Samozdaneni_DPH_Vystup.Ucet.Ucet
        Predkontace.Samozdnaneni_DPH(iIDStredisko) = chkSamozdaneni.Checked

        Predkontace.DefaultInstance.Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni(iIDStredisko) = ChkUctovatDobropisyPresPomocnyUcet.Checked
        Predkontace.DefaultInstance.Uctovani_DPH_VydaneDobropisy_PodleDataPotvrzeni_UCET(iIDStredisko) = UCT_VydanyDobropis_PomocnyUCet_DPH.Ucet.Ucet


        ' One `Save` call after all assignments persists the whole set together. Assigning the
        ' properties alone only changes `DefaultInstance`.
        Predkontace.DefaultInstance.Save()
    End Sub
#End Region

    ''' <summary>
    ''' The four option handlers keep the received-invoice side and the issued-invoice side
    ''' opposite. When a check would make both sides the same, the handler checks the other side's
    ''' opposite button. For example, with received on `MD`, checking issued `MD` checks received
    ''' `DL`.
    ''' </summary>
    Private Sub Opt_MD_VydaneFaktury_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_MD_VydaneFaktury.CheckedChanged
        If Opt_MD_VydaneFaktury.Checked And Opt_MD_PrijateFaktury.Checked Then
            Opt_DL_PrijateFaktury.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Both sides on `DL` is resolved by moving the received side to `MD`.
    ''' </summary>
    Private Sub Opt_DL_VydaneFaktury_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_DL_VydaneFaktury.CheckedChanged
        If Opt_DL_VydaneFaktury.Checked And Opt_DL_PrijateFaktury.Checked Then
            Opt_MD_PrijateFaktury.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The same rule seen from the received side: received `MD` while issued is `MD` moves issued
    ''' to `DL`.
    ''' </summary>
    Private Sub Opt_MD_PrijateFaktury_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_MD_PrijateFaktury.CheckedChanged
        If Opt_MD_PrijateFaktury.Checked And Opt_MD_VydaneFaktury.Checked Then
            Opt_DL_VydaneFaktury.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Received `DL` while issued is `DL` moves issued to `MD`.
    ''' </summary>
    Private Sub Opt_DL_PrijateFaktury_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_DL_PrijateFaktury.CheckedChanged
        If Opt_DL_PrijateFaktury.Checked And Opt_DL_VydaneFaktury.Checked Then
            Opt_MD_VydaneFaktury.Checked = True
        End If
    End Sub

    Private Sub BtnGenerovatDenik_Click(sender As Object, e As EventArgs)

        Dotazovat = False


        Dotazovat = True
    End Sub

    Private Sub cboStredisko_BeforeDropDown(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboStredisko.BeforeDropDown

    End Sub

    ''' <summary>
    ''' The order is required. `Ulozit` stores the screen under the old `iIDStredisko`, then the id
    ''' is switched and `Nacist` loads the new one. Swapping the first two steps would save the old
    ''' screen under the new id. The `Loaded` check skips all of this while a load is in progress.
    ''' </summary>
    Private Sub cboStredisko_ValueChanged(sender As Object, e As EventArgs) Handles cboStredisko.ValueChanged
        If Loaded = False Then Exit Sub
        Ulozit()
        iIDStredisko = cboStredisko.SelectedItem.DataValue
        Nacist()
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Enables `tbStrediskove` only for a concrete item. A `DataValue` of `-1` disables it, and any
    ''' other value, such as `3`, enables it.
    ''' </summary>
    Private Sub SetTlacitka()
        If cboStredisko.SelectedItem.DataValue = -1 Then
            tbStrediskove.Enabled = False
        Else
            tbStrediskove.Enabled = True
        End If
    End Sub

    Private Sub Nastaveni_Predkontace_Polozky_Vydej1_Load(sender As Object, e As EventArgs) Handles Nastaveni_Predkontace_Polozky_Vydej1.Load

    End Sub
End Class
End Namespace
