' Loads the FT4000 fiscal printer configuration into this control and writes it back. LoadSetting
' fills the tag legend boxes first, then the fiscal settings, then five print designs (receipt,
' storno receipt, cash deposit, cash withdrawal, invoice payment), then the grid of cash payment
' forms, and finally refreshes the Edit tool. Each Get function builds a new settings or design
' object from the current control values. SaveSetting passes those objects to the matching Save
' routines, and copySettings_Click passes the same objects together with a workstation name the
' user types. FrmLoaded is shared state that becomes True only after the fiscal controls are
' filled.
Imports System.Data.SqlClient
Imports Core.hardware

Namespace Setting.ActiveXControls
Partial Public Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns True unconditionally, so any caller asking whether saving is allowed always gets
    ''' yes.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Shows which computer the settings belong to, then copies each field of the loaded fiscal
    ''' settings into its control, one field to one control. GetFiskalSetting reads the same
    ''' controls back, so a new field must be added in both places.
    ''' </summary>
    Private Sub NacistFT4000Settings()
        Dim cf As FiskalniModuly.ComputerInfo = FiskalniModuly.GetComputerInfo
        ' The suffix depends only on IsRDPSession: a non-RDP machine named POS1 shows "POS1 (
        ' Lokální stanice ) ", and an RDP session shows "Terminálová relace" instead.
        If cf.IsRDPSession = False Then
            lblComputerName.Text = cf.ComputerName & " ( " & "Lokální stanice" & " ) "
        Else
            lblComputerName.Text = cf.ComputerName & " ( " & "Terminálová relace" & " ) "
        End If
        Dim fs As FT4000_FiskalSettings.Settings = FT4000_FiskalSettings.LoadFiskalSettings
        txtFiskalName.Text = fs.FiskalName

        chkShowPlatebniKarta.Checked = fs.ShowPlatebniKarty
        chkShowStravenky.Checked = fs.ShowStravenky
        chkShowSeky.Checked = fs.ShowSeky

        chkShowPL6.Checked = fs.Show_PL6
        chkShowPL7.Checked = fs.Show_PL7
        chkShowPL8.Checked = fs.Show_PL8
        chkShowPL9.Checked = fs.Show_PL9
        chkShowPL10.Checked = fs.Show_PL10

        txtPL6Popis.Text = fs.PL6_Popis
        txtPL7Popis.Text = fs.PL7_Popis
        txtPL8Popis.Text = fs.PL8_Popis
        txtPL9Popis.Text = fs.PL9_Popis
        txtPL10Popis.Text = fs.PL10_Popis

        ' The stored currency ID is used when it is above -1, otherwise
        ' SettingForMenaKurz.HlavniObchodniMena. For example, -1 falls back to that value, while 0
        ' is kept as 0. IIf evaluates both branches, so HlavniObchodniMena is read even when it is
        ' not used. The same rule repeats for PL7 to PL10.
        MdCore.df.CISELNIK_GetCiselnik(19, cboPL6Mena, 2, CInt(IIf(fs.PL6_IDMena > -1, fs.PL6_IDMena, SettingForMenaKurz.HlavniObchodniMena)), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        MdCore.df.CISELNIK_GetCiselnik(19, cboPL7Mena, 2, CInt(IIf(fs.PL7_IDMena > -1, fs.PL7_IDMena, SettingForMenaKurz.HlavniObchodniMena)), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        MdCore.df.CISELNIK_GetCiselnik(19, cboPL8Mena, 2, CInt(IIf(fs.PL8_IDMena > -1, fs.PL8_IDMena, SettingForMenaKurz.HlavniObchodniMena)), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        MdCore.df.CISELNIK_GetCiselnik(19, cboPL9Mena, 2, CInt(IIf(fs.PL9_IDMena > -1, fs.PL9_IDMena, SettingForMenaKurz.HlavniObchodniMena)), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
        MdCore.df.CISELNIK_GetCiselnik(19, cboPL10Mena, 2, CInt(IIf(fs.PL10_IDMena > -1, fs.PL10_IDMena, SettingForMenaKurz.HlavniObchodniMena)), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)

        ' FrmLoaded is set only after every fiscal control holds its loaded value. The SetTlacitka
        ' call here runs before NacistFormyUhrad has filled the grid, which is why LoadSetting
        ' calls SetTlacitka again at its end.
        FrmLoaded = True
        SetTlacitka()
    End Sub
    ''' <summary>
    ''' Binds the grid to payment forms flagged Support_Hotove = 1. Rows with no FiskalFormaUhrady
    ''' get -1 as FiskalFormaUhradyID, and FiskalForma is returned as an empty-string column for
    ''' every row.
    ''' </summary>
    Private Sub NacistFormyUhrad()
        Dim ss = "SELECT ID, FormaUhrady,isnull(FiskalFormaUhrady,-1) as FiskalFormaUhradyID, '' as FiskalForma " & _
                 "from DOKLADY_CIS_FormyUhrady where Support_Hotove=1 "

        Dim da As New SqlDataAdapter(ss, NETCore.Database.Connection)
        Dim ds As New DataSet

        ' SqlDataAdapter.Fill opens the connection itself if it is closed. The resulting table is
        ' named Tbl1 and is looked up by that name on the next line.
        da.Fill(ds, "Tbl1")
        grdFormaUhrady.DataSource = ds.Tables("Tbl1")
        NETCore.Database.Close(da)

    End Sub

    ''' <summary>
    ''' Order matters here. Legends and fiscal settings are loaded first, then each design is loaded
    ''' and copied into its own set of controls, and the payment-form grid comes last so that the
    ''' final SetTlacitka sees its rows.
    ''' </summary>
    Public Sub LoadSetting()
        'nejdriv legendy
        NacistLegendu()

        'Nacitame z databaze data pro fiskalni modul
        NacistFT4000Settings()

        'Navrh paragonu
        Dim P As FT4000_ParagonNavrh.Paragon = FT4000_ParagonNavrh.LoadParagonDesign

        ' The RTF versions of header, items and footer restore the formatted text. The plain-text
        ' versions saved by GetParagonOrigo are not read back here.
        richZahlavi.Rtf = P.Zahlavi_RTF
        RichPolozky.Rtf = P.Polozky_RTF
        richZapati.Rtf = P.Zapati_RTF
        ' The numeric values are the alignment widths and the item-name length stored in the
        ' design. GetParagonOrigo writes the same three controls back.
        nmZarovnavatCastky.Value = P.ZarovnavatCastkyNaPocetZnaku
        nmDelkaPolozky.Value = P.DelkaNazvuPolozky
        mnZarovnatKusy.Value = P.ZarovnavatKusyNaPocetZnaku

        'Navrh storno paragonu
        Dim Ps As FT4000_ParagonStornoNavrh.ParagonStorno = FT4000_ParagonStornoNavrh.LoadParagonDesign
        ' The storno design has the same shape as the receipt design but its own set of controls,
        ' so the two can differ.
        richZahlaviStorno.Rtf = Ps.Zahlavi_RTF
        richPolozkyStorno.Rtf = Ps.Polozky_RTF
        richZapatiStorno.Rtf = Ps.Zapati_RTF
        nmZarovnavatCastkyStorno.Value = Ps.ZarovnavatCastkyNaPocetZnaku
        nmDelkaPolozkyStorno.Value = Ps.DelkaNazvuPolozky
        nmZarovnatKusyStorno.Value = Ps.ZarovnavatKusyNaPocetZnaku

        'Vklad do pokladny
        Dim V As FT4000_VkladDoPokladnyNavrh.VkladDoPokladny = FT4000_VkladDoPokladnyNavrh.LoadVkladDesign
        ' The deposit design has only a header and a footer, plus an amount alignment and a
        ' purpose length (DelkaNazvuUcelu) instead of an item-name length.
        richZahlaviVklad.Rtf = V.Zahlavi_RTF
        richZapatiVklad.Rtf = V.Zapati_RTF
        nmZarovnavatCastkyVklad.Value = V.ZarovnavatCastkyNaPocetZnaku
        nmVkladDelkaUcelu.Value = V.DelkaNazvuUcelu


        'Vyber z pokladny
        Dim VY As FT4000_VyberZPokladnyNavrh.VyberZPokladny = FT4000_VyberZPokladnyNavrh.LoadVyberDesign
        richZahlaviVydej.Rtf = VY.Zahlavi_RTF
        richZapatiVydej.Rtf = VY.Zapati_RTF
        nmZarovnavatCastkyVyber.Value = VY.ZarovnavatCastkyNaPocetZnaku
        nmVydejDelkaUcelu.Value = VY.DelkaNazvuUcelu

        'Uhrada faktury
        Dim Uhr As FT4000_UhradaFaktury.UhradaFaktury = FT4000_UhradaFaktury.LoadUhradaDesign
        ' Uhr.DelkaNazvuUcelu is shown in nmDelkaPolozkyUhrada, and GetUhrada writes that control
        ' back to DelkaNazvuUcelu.
        richZahlaviUhrada.Rtf = Uhr.Zahlavi_RTF
        richZapatiUhrada.Rtf = Uhr.Zapati_RTF
        nmZarovnavatCastkyUhrada.Value = Uhr.ZarovnavatCastkyNaPocetZnaku
        nmDelkaPolozkyUhrada.Value = Uhr.DelkaNazvuUcelu

        ' The grid is filled only now, after all designs are loaded.
        NacistFormyUhrad()

        ' Re-evaluates the Edit tool now that the grid has data.
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Builds help texts that list the placeholder tags usable in each design, one "&lt;Tag&gt;
    ''' description" pair per CRLF-separated line. Some legends are shared: LegRTF by receipt and
    ''' storno, VV by deposit and withdrawal, and LegGRF by every display/graphics box.
    ''' </summary>
    Private Sub NacistLegendu()
        ' Unlike the other legends, this one ends with a trailing CRLF.
        Dim LegRTF As String = "<LF> Konec řádku" & Chr(13) & Chr(10) &
            "<CisloDokladu> Číslo dokladu" & Chr(13) & Chr(10) &
            "<Datum> Datum vystavení" & Chr(13) & Chr(10) &
            "<CD_CelkemsDPH> Celková cena s DPH" & Chr(13) & Chr(10) &
            "<CD_CelkembezDPH> Celková cena bez DPH" & Chr(13) & Chr(10) &
            "<DPH> DPH" & Chr(13) & Chr(10) &
            "<Doprava> Doprava" & Chr(13) & Chr(10) &
            "<Zaokrouhleni> Zaokrouhlení" & Chr(13) & Chr(10) &
            "<Vystavil> Vystavil" & Chr(13) & Chr(10) &
            "<BOLD> Tučné písmo " & Chr(13) & Chr(10) &
            "<NORM> Normalní písmo " & Chr(13) & Chr(10) &
            "<ODB> Začátek bloku odběratel" & Chr(13) & Chr(10) &
            "</ODB> Konec bloku odběratel" & Chr(13) & Chr(10)

        Dim LegRTFUhr As String = "<LF> Konec řádku" & Chr(13) & Chr(10) &
            "<CisloDokladu> Číslo dokladu" & Chr(13) & Chr(10) &
            "<CisloDokladuDod> Číslo dokladu dodavatele" & Chr(13) & Chr(10) &
            "<Castka> Částka úhrady" & Chr(13) & Chr(10) &
            "<Ucel> Účel úhrady" & Chr(13) & Chr(10) &
            "<Vystavil> Vystavil" & Chr(13) & Chr(10) &
            "<BOLD> Tučné písmo " & Chr(13) & Chr(10) &
            "<NORM> Normalní písmo "

        Dim VV As String = "<LF> Konec řádku" & Chr(13) & Chr(10) &
            "<CisloDokladu> Číslo dokladu" & Chr(13) & Chr(10) &
            "<Ucel> Účel vkladu/výběru" & Chr(13) & Chr(10) &
            "<Vystavil> Vystavil" & Chr(13) & Chr(10) &
            "<BOLD> Tučné písmo " & Chr(13) & Chr(10) &
            "<NORM> Normalní písmo "

        ' Lists the tags for a single item line. The last entry notes that the VAT rate is
        ' prefixed to the item automatically.
        Dim LegPol As String = "<NazevPolozky> Název položky" & Chr(13) & Chr(10) &
            "<CP_MJbezDPH> Cena za MJ bez DPH" & Chr(13) & Chr(10) &
            "<CP_MJsDPH> Cena za MJ s DPH" & Chr(13) & Chr(10) &
            "<PocetMJ> Počet kusů" & Chr(13) & Chr(10) &
            "<MJ> Měrná jednotka" & Chr(13) & Chr(10) &
            "<CP_CelkembezDPH> Cena celkem za položku bez DPH" & Chr(13) & Chr(10) &
            "<Fiskal_CelkemsDPH> Cena celkem za položku s DPH ( sazba DPH se přidá automaticky pred polozku )"

        ' The doubled CRLF leaves a blank line between the customer block and the recipient block.
        Dim LegAdr As String = "<ODB_Nazev> Název odběratele" & Chr(13) & Chr(10) &
            "<ODB_Ulice> Ulice odběratele" & Chr(13) & Chr(10) &
            "<ODB_Mesto> Město odběratele" & Chr(13) & Chr(10) &
            "<ODB_PCS> PSČ odběratele" & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
            "<PRJ_Nazev> Název příjemce" & Chr(13) & Chr(10) &
            "<PRJ_Ulice> Ulice příjemce" & Chr(13) & Chr(10) &
            "<PRJ_Mesto> Město příjemce" & Chr(13) & Chr(10) &
            "<PRJ_PSC> PSČ příjemce"

        ' The invoice-payment legend lists customer address tags only, without the recipient
        ' block.
        Dim LegAdrUhr As String = "<ODB_Nazev> Název odběratele" & Chr(13) & Chr(10) &
            "<ODB_Ulice> Ulice odběratele" & Chr(13) & Chr(10) &
            "<ODB_Mesto> Město odběratele" & Chr(13) & Chr(10) &
            "<ODB_PCS> PSČ odběratele"

        Dim LegDPH As String = "<D_O_Zaklad> Základ DPH Osvobozená" & Chr(13) & Chr(10) &
            "<D_O_Dan> Daň DPH Osvobozená" & Chr(13) & Chr(10) &
            "<D_O_SDani> Částka Celkem DPH Osvobozená" & Chr(13) & Chr(10) &
            "<D_S_Zaklad> Základ DPH Snížená" & Chr(13) & Chr(10) &
            "<D_S_Dan> Daň DPH Snížená" & Chr(13) & Chr(10) &
            "<D_S_SDani> Částka Celkem DPH Snížená" & Chr(13) & Chr(10) &
            "<D_Z_Zaklad> Základ DPH Základní" & Chr(13) & Chr(10) &
            "<D_Z_Dan> Daň DPH Základní" & Chr(13) & Chr(10) &
            "<D_Z_SDani> Částka Celkem DPH Základní"


        Dim LegGRF As String = "<DSP_Begin> Začátek výstupu na display" & Chr(13) & Chr(10) &
            "<DSP_End> Konec výstupu na display"

        ' Receipt and storno boxes get identical legends, and so do the deposit and withdrawal
        ' boxes below.
        txtZakladniInfo.Text = LegRTF
        txtZakladniInfoStorno.Text = LegRTF
        txtAdresy.Text = LegAdr
        txtAdresyStorno.Text = LegAdr

        txtPolozky.Text = LegPol
        txtPoložkyStorno.Text = LegPol

        txtSouhrnDPH.Text = LegDPH
        txtSouhrnDPHStorno.Text = LegDPH

        txtDisplay.Text = LegGRF
        txtDisplayStorno.Text = LegGRF

        txtZakladniInfoVklad.Text = VV
        txtZakladniInfoVyber.Text = VV

        txtGrafikaVklad.Text = LegGRF
        txtGrafikaVyber.Text = LegGRF

        txtZakladniInfoUhrada.Text = LegRTFUhr
        txtAdresyUhrada.Text = LegAdrUhr
        txtGrafikaUhrada.Text = LegGRF
    End Sub

    ''' <summary>
    ''' Stores each section twice: as RTF exactly as edited, and as plain text with every CR and LF
    ''' removed, so "A" CRLF "B" becomes "AB". LoadSetting reads back only the RTF.
    ''' </summary>
    Function GetParagonOrigo() As FT4000_ParagonNavrh.Paragon
        Dim rv As New FT4000_ParagonNavrh.Paragon

        rv.Zahlavi_Text = Replace(Replace(richZahlavi.Text, Chr(10), ""), Chr(13), "")
        rv.Zahlavi_RTF = richZahlavi.Rtf
        rv.Polozky_Text = Replace(Replace(RichPolozky.Text, Chr(10), ""), Chr(13), "")
        rv.Polozky_RTF = RichPolozky.Rtf
        rv.Zapati_Text = Replace(Replace(richZapati.Text, Chr(10), ""), Chr(13), "")
        rv.Zapati_RTF = richZapati.Rtf

        rv.ZarovnavatCastkyNaPocetZnaku = nmZarovnavatCastky.Value
        rv.DelkaNazvuPolozky = nmDelkaPolozky.Value

        rv.ZarovnavatKusyNaPocetZnaku = mnZarovnatKusy.Value

        Return rv
    End Function
    ''' <summary>
    ''' Same as GetParagonOrigo, but reads the storno controls.
    ''' </summary>
    Function GetParagonStorno() As FT4000_ParagonStornoNavrh.ParagonStorno
        Dim rv As New FT4000_ParagonStornoNavrh.ParagonStorno

        rv.Zahlavi_Text = Replace(Replace(richZahlaviStorno.Text, Chr(10), ""), Chr(13), "")
        rv.Zahlavi_RTF = richZahlaviStorno.Rtf
        rv.Polozky_Text = Replace(Replace(richPolozkyStorno.Text, Chr(10), ""), Chr(13), "")
        rv.Polozky_RTF = richPolozkyStorno.Rtf
        rv.Zapati_Text = Replace(Replace(richZapatiStorno.Text, Chr(10), ""), Chr(13), "")
        rv.Zapati_RTF = richZapatiStorno.Rtf

        rv.ZarovnavatCastkyNaPocetZnaku = nmZarovnavatCastkyStorno.Value
        rv.DelkaNazvuPolozky = nmDelkaPolozkyStorno.Value

        rv.ZarovnavatKusyNaPocetZnaku = nmZarovnatKusyStorno.Value

        Return rv
    End Function

    ''' <summary>
    ''' Only LF is stripped here, not CR, so "A" CRLF "B" becomes "A" CR "B". This differs from the
    ''' two receipt designs, which remove both characters.
    ''' </summary>
    Function GetVklad() As FT4000_VkladDoPokladnyNavrh.VkladDoPokladny
        Dim rv As New FT4000_VkladDoPokladnyNavrh.VkladDoPokladny

        rv.Zahlavi_Text = richZahlaviVklad.Text.Replace(Chr(10), "")
        rv.Zahlavi_RTF = richZahlaviVklad.Rtf

        rv.Zapati_Text = richZapatiVklad.Text.Replace(Chr(10), "")
        rv.Zapati_RTF = richZapatiVklad.Rtf

        rv.ZarovnavatCastkyNaPocetZnaku = nmZarovnavatCastkyVklad.Value
        rv.DelkaNazvuUcelu = nmVkladDelkaUcelu.Value

        Return rv
    End Function

    ''' <summary>
    ''' Same construction as GetVklad, using the withdrawal (Vydej) controls.
    ''' </summary>
    Function GetVyber() As FT4000_VyberZPokladnyNavrh.VyberZPokladny
        Dim rv As New FT4000_VyberZPokladnyNavrh.VyberZPokladny

        rv.Zahlavi_Text = richZahlaviVydej.Text.Replace(Chr(10), "")
        rv.Zahlavi_RTF = richZahlaviVydej.Rtf

        rv.Zapati_Text = richZapatiVydej.Text.Replace(Chr(10), "")
        rv.Zapati_RTF = richZapatiVydej.Rtf

        rv.ZarovnavatCastkyNaPocetZnaku = nmZarovnavatCastkyVyber.Value
        rv.DelkaNazvuUcelu = nmVydejDelkaUcelu.Value

        Return rv
    End Function

    ''' <summary>
    ''' Same construction as GetVklad. The purpose length comes from nmDelkaPolozkyUhrada, mirroring
    ''' LoadSetting.
    ''' </summary>
    Function GetUhrada() As FT4000_UhradaFaktury.UhradaFaktury
        Dim rv As New FT4000_UhradaFaktury.UhradaFaktury

        rv.Zahlavi_Text = richZahlaviUhrada.Text.Replace(Chr(10), "")
        rv.Zahlavi_RTF = richZahlaviUhrada.Rtf

        rv.Zapati_Text = richZapatiUhrada.Text.Replace(Chr(10), "")
        rv.Zapati_RTF = richZapatiUhrada.Rtf

        rv.ZarovnavatCastkyNaPocetZnaku = nmZarovnavatCastkyUhrada.Value
        rv.DelkaNazvuUcelu = nmDelkaPolozkyUhrada.Value

        Return rv
    End Function
    ''' <summary>
    ''' Appending "" turns a Nothing text into "" before Trim, so each description is at least an
    ''' empty string.
    ''' </summary>
    Function GetFiskalSetting() As FT4000_FiskalSettings.Settings
        'Ziskame nastavene vlastnosti pro fiskalni tiskarnu :-)
        Dim fs As New FT4000_FiskalSettings.Settings


        fs.FiskalName = Trim(txtFiskalName.Text)

        fs.ShowPlatebniKarty = chkShowPlatebniKarta.Checked
        fs.ShowStravenky = chkShowStravenky.Checked
        fs.ShowSeky = chkShowSeky.Checked

        fs.Show_PL6 = chkShowPL6.Checked
        fs.Show_PL7 = chkShowPL7.Checked
        fs.Show_PL8 = chkShowPL8.Checked
        fs.Show_PL9 = chkShowPL9.Checked
        fs.Show_PL10 = chkShowPL10.Checked

        fs.PL6_Popis = Trim(txtPL6Popis.Text & "")
        fs.PL7_Popis = Trim(txtPL7Popis.Text & "")
        fs.PL8_Popis = Trim(txtPL8Popis.Text & "")
        fs.PL9_Popis = Trim(txtPL9Popis.Text & "")
        fs.PL10_Popis = Trim(txtPL10Popis.Text & "")

        ' The combo's DataValue is turned into text and parsed with Val, so an empty value gives 0
        ' and "12" gives 12.
        fs.PL6_IDMena = Val(cboPL6Mena.SelectedItem.DataValue & "")
        fs.PL7_IDMena = Val(cboPL7Mena.SelectedItem.DataValue & "")
        fs.PL8_IDMena = Val(cboPL8Mena.SelectedItem.DataValue & "")
        fs.PL9_IDMena = Val(cboPL9Mena.SelectedItem.DataValue & "")
        fs.PL10_IDMena = Val(cboPL10Mena.SelectedItem.DataValue & "")
        Return fs
    End Function

    ''' <summary>
    ''' Saves the fiscal settings first and then each design. Every Get function builds a new object
    ''' from the controls at call time, so unsaved edits on screen are what gets written.
    ''' </summary>
    Public Sub SaveSetting()
        'z√°lohov√°n√≠ nastaven√≠ fiskalniho modulu
        FT4000_FiskalSettings.SaveFiskalSettings(GetFiskalSetting)

        'Zalohovani navrhu tisku
        FT4000_ParagonNavrh.SaveParagonDesign(GetParagonOrigo)
        FT4000_ParagonStornoNavrh.SaveParagonDesign(GetParagonStorno)
        'Vklad do pokladny
        FT4000_VkladDoPokladnyNavrh.SaveVkladDesign(GetVklad)
        'Vyber do pokladny
        FT4000_VyberZPokladnyNavrh.SaveVyberDesign(GetVyber)
        'Uhrada faktury
        FT4000_UhradaFaktury.SaveUhradaDesign(GetUhrada)

    End Sub

    ''' <summary>
    ''' The Edit tool is enabled only when exactly one grid row is selected. Zero rows or two or
    ''' more rows disable it.
    ''' </summary>
    Private Sub SetTlacitka()
        If grdFormaUhrady.Selected.Rows.Count = 1 Then
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = True
        Else
            UltraToolbarsManager1.Tools("Edit").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the settings shown on screen to another workstation by calling the same Save
    ''' routines, each with the typed computer name.
    ''' </summary>
    Private Sub copySettings_Click(sender As Object, e As EventArgs) Handles copySettings.Click

        Dim Komputer As String
        Dim ip As New Forms.FiskalniModul.InputCompName
        ip.ShowDialog()
        ' ComputerName is read before the result is checked. It is used only when the dialog
        ' returned OK.
        Komputer = ip.ComputerName

        If ip.DialogResult = DialogResult.OK Then
            ' In VB, a Nothing string compares equal to "", so a missing name also ends in the
            ' message rather than a save.
            If Komputer <> "" Then
                'z√°lohov√°n√≠ nastaven√≠ fiskalniho modulu
                FT4000_FiskalSettings.SaveFiskalSettings(GetFiskalSetting, Komputer)
                'Zalohovani navrhu tisku
                FT4000_ParagonNavrh.SaveParagonDesign(GetParagonOrigo, Komputer)
                FT4000_ParagonStornoNavrh.SaveParagonDesign(GetParagonStorno, Komputer)
                'Vklad do pokladny
                FT4000_VkladDoPokladnyNavrh.SaveVkladDesign(GetVklad, Komputer)
                'Vyber do pokladny
                FT4000_VyberZPokladnyNavrh.SaveVyberDesign(GetVyber, Komputer)
                'Uhrada faktury
                FT4000_UhradaFaktury.SaveUhradaDesign(GetUhrada, Komputer)
            Else
                MsgBox("Nezadali jste jméno pracovní stanice.")
            End If
        End If
        ' Disposed on every path, including Cancel and an empty name.
        ip.Dispose()


    End Sub

    ''' <summary>
    ''' Keeps the Edit tool in step with the current grid selection.
    ''' </summary>
    Private Sub grdFormaUhrady_AfterSelectChange(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles grdFormaUhrady.AfterSelectChange
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Calls EditFormaUhrady directly, without the single-row check that SetTlacitka applies to the
    ''' Edit tool.
    ''' </summary>
    Private Sub grdFormaUhrady_DoubleClick(sender As Object, e As System.EventArgs) Handles grdFormaUhrady.DoubleClick
        EditFormaUhrady()
    End Sub


End Class
End Namespace
