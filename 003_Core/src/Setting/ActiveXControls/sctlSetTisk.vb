' Copies print settings between this control's widgets and three stores: SettingForPrint, the
' Doklady.Setting.VychoziTiskopis defaults indexed by Doklady.Enums.VychoziTiskopisy, and the
' stock-label structure Core.NETCore.Produkty.Print.GetDefaultNastaveniSkladovyStitek. LoadSetting
' fills the check boxes and text boxes from the stores and fills each combo through
' Printing.UI.GetList_AvailableDocs, passing the stored default so that it can be preselected.
' SaveSetting writes the widget values back to the same keys in the same groups. The combos have
' no items until LoadSetting has filled them, so LoadSetting must run before SaveSetting.
Imports Core.Doklady
Namespace Setting.ActiveXControls
Public Class sctlSetTisk
    
    ''' <summary>
    ''' Hard-coded to True, so a host that checks this property never holds back a save.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean 
        Get
            Return True
        End Get
    End Property

    Public Event SettingChange()
    Private iSettingChange As Boolean = False

    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return iSettingChange
        End Get
    End Property

    ''' <summary>
    ''' Each GetList_AvailableDocs call takes a document type that picks the list of forms, the
    ''' combo to fill, and the current stored default for that VychoziTiskopisy key.
    ''' </summary>
    Public Sub LoadSetting() 
        ChkUsePrintServer.Checked = SettingForPrint.PouzivatTiskovyServer
        chkUseIxlezaVirtualPrinter.Checked = SettingForPrint.PouzivatIxlezaVirtualPrinter

        TxtZalohaTisku.Text = SettingForPrint.AdresarArchivuDokumentu
        chkUkladatKopie.Checked = SettingForPrint.UkladatKopieTisku

        'výchozí tiskopisy
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Faktura, cboFakturaTuzemska, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskaFaktura), False)
        ' The foreign invoices with and without DPH use the same Faktura form list as the domestic
        ' invoice. Only the VychoziTiskopisy key, and therefore the remembered default, differs.
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Faktura, cboFakturaZahranicniBezDPH, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniFakturabezDPH), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Faktura, cboFakturaZahranicniSDPH, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniFakturaSDPH), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.ParagonTuzemsko, cboParagon, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.Paragon), False)
        'dobropisy
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.DobropisTuzemsko, cboDobropisTuzemsky, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskyDobropis), False)
        ' All three credit-note combos list DobropisTuzemsko forms, including the foreign ones.
        ' The same holds for both advance-invoice combos below, which list ZalohovaFakturaTuzemsko
        ' forms.
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.DobropisTuzemsko, cboDobropisZahranicniBezDPH, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniDobropisbezDPH), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.DobropisTuzemsko, cboDobropisZahranicniSDPH, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniDobropisSDPH), False)
        'zalohove faktury
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.ZalohovaFakturaTuzemsko, cboFakturaZalohovaTuzemska, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskaZalohovaFaktura), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.ZalohovaFakturaTuzemsko, cboFakturaZalohovaZahranicni, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniZalohovaFaktura), False)

        '============== tisk etiket
        'skladove štítky
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.SkladovyStitek, cboSkladovyStitek, Core.NETCore.Produkty.Print.GetDefaultNastaveniSkladovyStitek.IDLabel, False)
        ' The stock-label form and the one-label flag come from the NastaveniSkladovyStitek
        ' structure, not from SettingForPrint. The bar-code and report-dialog flags that follow do
        ' come from SettingForPrint.
        chkTisk1ksStitku.Checked = Core.NETCore.Produkty.Print.GetDefaultNastaveniSkladovyStitek.Tisknout1ksStitku
        chkStitekGenerateBarCode.Checked = SettingForPrint.GenerateBarCodeOnStockLabel
        chkShowSelectReportDialogStockLabelPrint.Checked = SettingForPrint.ShowReportSelectDialogForStockLabelPrint

        'nastavení účetního tisku
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Faktura, cboFakturaproUcto, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.FakturaProUcetnictvi), False)
        ' The accounting-print combos reuse the same form types as their everyday counterparts but
        ' store separate defaults under the ...ProUcetnictvi keys.
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.ParagonTuzemsko, cboParahonproUcto, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ParagonProUcetnictvi), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.DobropisTuzemsko, cboDobropisproUcto, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.DoprobisProUcetnictvi), False)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.ZalohovaFakturaTuzemsko, cboZalFakturaproUcto, Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZalohovaFakturaProUcetnictvi), False)

        chkDocumentSendByEmail.Checked = SettingForPrint.AllowSendDocumentsViaEmail
        txtEmailFrom.Text = SettingForPrint.EmailFrom

        ' These boxes map directly onto the DisableAccountPrint_* settings, so a ticked box turns
        ' accounting print off for that document type.
        chkUctoParagon.Checked = SettingForPrint.DisableAccountPrint_Paragon
        chkUctoDobropis.Checked = SettingForPrint.DisableAccountPrint_Dobropis
        chkUctoFaktura.Checked = SettingForPrint.DisableAccountPrint_Faktura
        chkUctoZaloha.Checked = SettingForPrint.DisableAccountPrint_Proforma

        chkFiskalFillHeader.Checked = SettingForPrint.FiskalFillCustomerHeader


        ' The emailing and VS-redirect sub-controls read their own settings through Nacist.
        ' SaveSetting makes no matching call for them.
        SctlSetEmailing1.Nacist()
        SctlVSRedirect1.Nacist()
    End Sub

    ''' <summary>
    ''' Mirrors LoadSetting key for key, so adding a setting means editing both methods. The combos
    ''' store their Value directly as the new default.
    ''' </summary>
    Public Sub SaveSetting() 
        SettingForPrint.PouzivatTiskovyServer = ChkUsePrintServer.Checked
        SettingForPrint.PouzivatIxlezaVirtualPrinter = chkUseIxlezaVirtualPrinter.Checked

        SettingForPrint.AdresarArchivuDokumentu = TxtZalohaTisku.Text
        SettingForPrint.UkladatKopieTisku = chkUkladatKopie.Checked

        'vychozi tiskopisy
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskaFaktura) = cboFakturaTuzemska.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniFakturabezDPH) = cboFakturaZahranicniBezDPH.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniFakturaSDPH) = cboFakturaZahranicniSDPH.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.Paragon) = cboParagon.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskyDobropis) = cboDobropisTuzemsky.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniDobropisbezDPH) = cboDobropisZahranicniBezDPH.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniDobropisSDPH) = cboDobropisZahranicniSDPH.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskaZalohovaFaktura) = cboFakturaZalohovaTuzemska.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZahranicniZalohovaFaktura) = cboFakturaZalohovaZahranicni.Value

        '============ tisk etiket
        ' skladove stitky ==============================
        Dim typStitek As Core.NETCore.Produkty.Print.NastaveniSkladovyStitek
        'id tiskopisu
        typStitek.IDLabel = CType(cboSkladovyStitek.SelectedItem.DataValue, Integer)
        'tisknout jen 1 ks stitku
        If chkTisk1ksStitku.Checked Then
            'tisknout jen 1 ks stitku
            typStitek.Tisknout1ksStitku = True
        Else
            ' Unlike the other combos, the stock-label combo saves SelectedItem.DataValue, cast to
            ' Integer, into IDLabel. The structure is then assigned back as a whole, so IDLabel
            ' and Tisknout1ksStitku always change together.
            typStitek.Tisknout1ksStitku = False
        End If
        'nastavit
        NETCore.Produkty.Print.GetDefaultNastaveniSkladovyStitek = typStitek

        ' These two label options live in SettingForPrint, not in the stock-label structure, so
        ' they are saved separately.
        SettingForPrint.GenerateBarCodeOnStockLabel = chkStitekGenerateBarCode.Checked
        SettingForPrint.ShowReportSelectDialogForStockLabelPrint = chkShowSelectReportDialogStockLabelPrint.Checked

        'ucetni tiskopisy
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.FakturaProUcetnictvi) = cboFakturaproUcto.Value
        ' The combo names here differ from the key names, for example cboParahonproUcto pairs with
        ' ParagonProUcetnictvi, so check each pair when editing.
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ParagonProUcetnictvi) = cboParahonproUcto.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.DoprobisProUcetnictvi) = cboDobropisproUcto.Value
        Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.ZalohovaFakturaProUcetnictvi) = cboZalFakturaproUcto.Value

        ' Both email fields are saved as they are, whether or not sending is enabled.
        SettingForPrint.AllowSendDocumentsViaEmail = chkDocumentSendByEmail.Checked
        SettingForPrint.EmailFrom = txtEmailFrom.Text

        SettingForPrint.DisableAccountPrint_Paragon = chkUctoParagon.Checked
        SettingForPrint.DisableAccountPrint_Dobropis = chkUctoDobropis.Checked
        SettingForPrint.DisableAccountPrint_Faktura = chkUctoFaktura.Checked
        SettingForPrint.DisableAccountPrint_Proforma = chkUctoZaloha.Checked

        ' Last plain assignment. Nothing in this method checks the values before they are stored.
        SettingForPrint.FiskalFillCustomerHeader = chkFiskalFillHeader.Checked

    End Sub

    Private Sub UltraGroupBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGroupBox2.Click

    End Sub
End Class
End Namespace
