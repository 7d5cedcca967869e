' Moves the e-shop web settings between the shared SettingForIxlezaWeb values and the controls of
' a settings user control, and keeps dependent controls enabled or disabled. LoadSetting copies
' the stored values into text boxes, check boxes, numeric boxes and combos, filling the branch,
' warehouse and after-login lists as it goes. SaveSetting writes the same values back in roughly
' the same pairs, then posts a global settings-changed event. Both methods catch any exception and
' show it in a message box rather than rethrowing it. SetTlacitka ties the account-locking and IP
' blacklist controls to their check boxes and runs from the check-changed handlers.
Namespace Setting.ActiveXControls
Partial Public Class sctlSetEshop
    Inherits System.Windows.Forms.UserControl

#Region " Vlastnosti"

    Public Delegate Sub SettingChangeEventHandler()

    ''' <summary>
    ''' Always returns True, so a host that checks this before saving never blocks a save from this
    ''' control.
    ''' </summary>
    Public ReadOnly Property AllowSave() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Read-only view of the iSettingChange flag; neither LoadSetting nor SaveSetting here sets or
    ''' clears it, so a save does not reset it.
    ''' </summary>
    Public ReadOnly Property SettingChanged() As Boolean
        Get
            Return Me.iSettingChange
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Fills every control from the shared SettingForIxlezaWeb values. Call it before
    ''' SaveSetting, because SaveSetting reads the combo selections that this method sets up.
    ''' </summary>
    Public Sub LoadSetting()
        ' Steps run in order inside one Try, so an exception at any step leaves every control
        ' after it unfilled, and the caller gets no sign that loading stopped.
        Try

            ' This box is overwritten further down from ZkratkaStavuSkladuDodavatele, so that
            ' later value is the one shown and the one SaveSetting writes back.
            Me.txtZkratkaStavuSkladuDodavatele.Text = SettingForIxlezaWeb.KatalogItemSupplierAlternateTextLong
            ' The stored branch ID is passed in with the combo; SaveSetting later reads the chosen
            ' item's DataValue back into ConnectIDStredisko.
            NETCore.Strediska.UI.LoadList_Strediska(Me.cboStredisko, SettingForIxlezaWeb.ConnectIDStredisko)
            ' Warehouse combo, filled the same way; its selection goes back to ConnectIDSklad on
            ' save.
            Sklad.UI.SeznamSkladu(Me.cboSklad, SettingForIxlezaWeb.ConnectIDSklad)


            ' Each If/Else pair like this one just copies the stored Boolean onto the check box.
            If SettingForIxlezaWeb.UseTecDoc = True Then
                chkUseTecDoc.Checked = True
            Else
                chkUseTecDoc.Checked = False
            End If
            If SettingForIxlezaWeb.UmoznitFreeLogin = True Then
                chkFreeLogin.Checked = True
            Else
                chkFreeLogin.Checked = False
            End If

            'Event Show After Login
            Me.cboShowAfterLogin.Items.Add(SettingForIxlezaWeb.WebKatalogShowAfterLogin.SelectCatalog, Translator.LocalizedStringByKey("WKS_SelectCatalog"))
            ' The enum value passed first is what SaveSetting reads back through
            ' SelectedItem.DataValue. Items are appended on every call, so a second LoadSetting
            ' adds a second set of four.
            Me.cboShowAfterLogin.Items.Add(SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogMechanika, Translator.LocalizedStringByKey("WKS_Mechanika"))
            Me.cboShowAfterLogin.Items.Add(SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogElektro, Translator.LocalizedStringByKey("WKS_Elektro"))
            Me.cboShowAfterLogin.Items.Add(SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogKarosarina, Translator.LocalizedStringByKey("WKS_Karosarina"))
            ' The indexes match the order of the Items.Add calls above. For example,
            ' CatalogElektro selects index 2, the third item added. Any value not listed falls
            ' back to index 0, SelectCatalog, so the combo never stays unselected.
            Select Case SettingForIxlezaWeb.PageAfterLogin
                Case SettingForIxlezaWeb.WebKatalogShowAfterLogin.SelectCatalog
                    Me.cboShowAfterLogin.SelectedIndex = 0
                Case SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogMechanika
                    Me.cboShowAfterLogin.SelectedIndex = 1
                Case SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogElektro
                    Me.cboShowAfterLogin.SelectedIndex = 2
                Case SettingForIxlezaWeb.WebKatalogShowAfterLogin.CatalogKarosarina
                    Me.cboShowAfterLogin.SelectedIndex = 3
                Case Else
                    Me.cboShowAfterLogin.SelectedIndex = 0
            End Select
            Me.txtSMTPServer.Text = SettingForIxlezaWeb.SMTPServer
            Me.txtSMTPLogin.Text = SettingForIxlezaWeb.SMTPServerLogin
            Me.txtSMTPPass.Text = SettingForIxlezaWeb.SMTPServerPass
            Me.txtEshopMailAdress.Text = SettingForIxlezaWeb.SMTPServerMailFrom
            ' If the numeric control rejects the stored port, the Catch ends loading here and the
            ' controls below keep their old contents.
            Me.nmSMTPPort.Value = SettingForIxlezaWeb.SMTPServerPort
            Me.txtEmailPredmet.Text = SettingForIxlezaWeb.EmailSubject
            Me.txtEmailText.Text = SettingForIxlezaWeb.EmailText
            Me.txtEshopZahlaví.Text = SettingForIxlezaWeb.EshopName
            Me.txtEshopKontaktniUdaje.Text = SettingForIxlezaWeb.ZapatiKontakt
            Me.txtZkratkaStavuSkladuDodavatele.Text = SettingForIxlezaWeb.ZkratkaStavuSkladuDodavatele

            If SettingForIxlezaWeb.UseSMTPSSL = True Then
                Me.chkUseSSL.Checked = True
            Else
                Me.chkUseSSL.Checked = False
            End If

            If SettingForIxlezaWeb.ZobrazovatCislaSkupinvElektroKatalogu = True Then
                Me.chkZobrazitCislaSkupinVElektru.Checked = True
            Else
                Me.chkZobrazitCislaSkupinVElektru.Checked = False
            End If

            ' Default page size; SaveSetting converts it back to an integer.
            Me.nmPocetPolozkeNaStrankuDetail.Value = SettingForIxlezaWeb.DefaultPageSize

            ' Discount block: index 0 pairs the all-days flag with its value, and indexes 1 to 7
            ' pair each day's flag with its value. SaveSetting writes the same fifteen pairs back.
            Me.ChkDen_0.Checked = SettingForIxlezaWeb.Sleva_VsechnyDny
            Me.nmSlevaDen_0.Value = SettingForIxlezaWeb.Sleva_VsechnyDny_Hodnota
            Me.ChkDen_1.Checked = SettingForIxlezaWeb.Sleva_Den1
            Me.nmSlevaDen_1.Value = SettingForIxlezaWeb.Sleva_Den1_Hodnota
            Me.ChkDen_2.Checked = SettingForIxlezaWeb.Sleva_Den2
            Me.nmSlevaDen_2.Value = SettingForIxlezaWeb.Sleva_Den2_Hodnota
            Me.ChkDen_3.Checked = SettingForIxlezaWeb.Sleva_Den3
            Me.nmSlevaDen_3.Value = SettingForIxlezaWeb.Sleva_Den3_Hodnota
            Me.ChkDen_4.Checked = SettingForIxlezaWeb.Sleva_Den4
            Me.nmSlevaDen_4.Value = SettingForIxlezaWeb.Sleva_Den4_Hodnota
            Me.ChkDen_5.Checked = SettingForIxlezaWeb.Sleva_Den5
            Me.nmSlevaDen_5.Value = SettingForIxlezaWeb.Sleva_Den5_Hodnota
            Me.ChkDen_6.Checked = SettingForIxlezaWeb.Sleva_Den6
            Me.nmSlevaDen_6.Value = SettingForIxlezaWeb.Sleva_Den6_Hodnota
            Me.ChkDen_7.Checked = SettingForIxlezaWeb.Sleva_Den7
            Me.nmSlevaDen_7.Value = SettingForIxlezaWeb.Sleva_Den7_Hodnota
            Me.txtPopisDenniSlevaEshop.Text = SettingForIxlezaWeb.Sleva_Den_Popis
            Me.chkZobrazitInfoDenniSleva.Checked = SettingForIxlezaWeb.Sleva_Den_ZobrazitPopis
            Me.chkZobrazitSlevu.Checked = SettingForIxlezaWeb.ViewDiscount
            Me.chkViewOrders.Checked = SettingForIxlezaWeb.ViewOrders
            Me.chkViewInvoices.Checked = SettingForIxlezaWeb.ViewInvoices
            Me.chkViewSellInfo.Checked = SettingForIxlezaWeb.ViewSellInfo
            Me.chkViewBonusInfo.Checked = SettingForIxlezaWeb.ViewBonusInfo
            Me.chkViewMechanicalItemsDetail.Checked = SettingForIxlezaWeb.ViewMechanicalItemsDetail
            Me.chkShowTecDocMarks.Checked = SettingForIxlezaWeb.ShowTecDocMarks
            Me.chkShowTecDocParams.Checked = SettingForIxlezaWeb.ShowTecDocParams


            ' Setting Checked fires chkPouzivatUzamykaniUctu_CheckedChanged, which calls
            ' SetTlacitka, but only when the value actually changes. If the box already holds the
            ' loaded value, the enabled state of the two controls below is left as it was.
            Me.chkPouzivatUzamykaniUctu.Checked = SettingForIxlezaWeb.UzamykaniUctu_Pouzivat
            Me.chkZamykatUctyTrvale.Checked = SettingForIxlezaWeb.UzamykaniUctu_UzamykatTrvale
            Me.nmLimitDennihoPoctuHledani.Value = SettingForIxlezaWeb.UzamykaniUctu_PovolenaHodnotaPoctuHledani

            ' Same as above for the blacklist box, which enables or disables the IP address
            ' control.
            Me.chkPouzivatBlackList.Checked = SettingForIxlezaWeb.IPBlackList_Pouzivat

            Me.chkEmailCopy.Checked = SettingForIxlezaWeb.ProviderEmailSend
            Me.txtEmailCopy.Text = SettingForIxlezaWeb.ProviderEmailSendAdress

            ' The IP list control is loaded last, after the blacklist box above has set whether it
            ' is enabled.
            Me.SctlSetEshop_IPAdresy1.Nacist(-1)

        Catch ex As Exception
            ' Shows the failing method's signature and the exception message, then returns
            ' normally.
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod().ToString & vbCrLf & ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Copies every control back into SettingForIxlezaWeb and then raises the global
    ''' settings-changed event. Each setting is assigned in turn, with no rollback.
    ''' </summary>
    Public Sub SaveSetting()
        Try

            'vlastni kod
            ' If no item is selected, SelectedItem is Nothing and this line throws. The Catch
            ' below then stops the save, with the lines above it already written.
            SettingForIxlezaWeb.ConnectIDStredisko = Me.cboStredisko.SelectedItem.DataValue
            ' Same as the line above: an empty warehouse selection throws here and stops the save.
            SettingForIxlezaWeb.ConnectIDSklad = Me.cboSklad.SelectedItem.DataValue
            SettingForIxlezaWeb.UseTecDoc = Me.chkUseTecDoc.Checked
            SettingForIxlezaWeb.UmoznitFreeLogin = Me.chkFreeLogin.Checked
            ' Reads back the enum value stored as DataValue when LoadSetting filled the combo; an
            ' unselected combo throws like the two lines above.
            SettingForIxlezaWeb.PageAfterLogin = Me.cboShowAfterLogin.SelectedItem.DataValue
            SettingForIxlezaWeb.SMTPServer = Me.txtSMTPServer.Text
            SettingForIxlezaWeb.SMTPServerLogin = Me.txtSMTPLogin.Text
            SettingForIxlezaWeb.SMTPServerPass = Me.txtSMTPPass.Text
            ' Convert.ToInt32 rounds a fractional value to the nearest integer, with halves going
            ' to the even neighbour (2.5 becomes 2), rather than truncating.
            SettingForIxlezaWeb.SMTPServerPort = Convert.ToInt32(Me.nmSMTPPort.Value)
            SettingForIxlezaWeb.UseSMTPSSL = Me.chkUseSSL.Checked
            SettingForIxlezaWeb.SMTPServerMailFrom = Me.txtEshopMailAdress.Text
            SettingForIxlezaWeb.EmailSubject = Me.txtEmailPredmet.Text
            SettingForIxlezaWeb.EmailText = Me.txtEmailText.Text
            SettingForIxlezaWeb.EshopName = Me.txtEshopZahlaví.Text
            SettingForIxlezaWeb.DefaultPageSize = Convert.ToInt32(Me.nmPocetPolozkeNaStrankuDetail.Value)

            SettingForIxlezaWeb.Sleva_VsechnyDny = Me.ChkDen_0.Checked
            ' Discount values are assigned as they are, without the integer conversion used for
            ' the port and page size.
            SettingForIxlezaWeb.Sleva_VsechnyDny_Hodnota = Me.nmSlevaDen_0.Value
            SettingForIxlezaWeb.Sleva_Den1 = Me.ChkDen_1.Checked
            SettingForIxlezaWeb.Sleva_Den1_Hodnota = Me.nmSlevaDen_1.Value
            SettingForIxlezaWeb.Sleva_Den2 = Me.ChkDen_2.Checked
            SettingForIxlezaWeb.Sleva_Den2_Hodnota = Me.nmSlevaDen_2.Value
            SettingForIxlezaWeb.Sleva_Den3 = Me.ChkDen_3.Checked
            SettingForIxlezaWeb.Sleva_Den3_Hodnota = Me.nmSlevaDen_3.Value
            SettingForIxlezaWeb.Sleva_Den4 = Me.ChkDen_4.Checked
            SettingForIxlezaWeb.Sleva_Den4_Hodnota = Me.nmSlevaDen_4.Value
            SettingForIxlezaWeb.Sleva_Den5 = Me.ChkDen_5.Checked
            SettingForIxlezaWeb.Sleva_Den5_Hodnota = Me.nmSlevaDen_5.Value
            SettingForIxlezaWeb.Sleva_Den6 = Me.ChkDen_6.Checked
            SettingForIxlezaWeb.Sleva_Den6_Hodnota = Me.nmSlevaDen_6.Value
            SettingForIxlezaWeb.Sleva_Den7 = Me.ChkDen_7.Checked
            SettingForIxlezaWeb.Sleva_Den7_Hodnota = Me.nmSlevaDen_7.Value
            SettingForIxlezaWeb.Sleva_Den_Popis = Me.txtPopisDenniSlevaEshop.Text
            SettingForIxlezaWeb.Sleva_Den_ZobrazitPopis = Me.chkZobrazitInfoDenniSleva.Checked
            SettingForIxlezaWeb.ViewDiscount = Me.chkZobrazitSlevu.Checked
            SettingForIxlezaWeb.ViewOrders = Me.chkViewOrders.Checked
            SettingForIxlezaWeb.ViewInvoices = Me.chkViewInvoices.Checked
            SettingForIxlezaWeb.ViewSellInfo = Me.chkViewSellInfo.Checked
            SettingForIxlezaWeb.ViewBonusInfo = Me.chkViewBonusInfo.Checked
            SettingForIxlezaWeb.ViewMechanicalItemsDetail = Me.chkViewMechanicalItemsDetail.Checked
            SettingForIxlezaWeb.ShowTecDocMarks = Me.chkShowTecDocMarks.Checked
            SettingForIxlezaWeb.ShowTecDocParams = Me.chkShowTecDocParams.Checked
            SettingForIxlezaWeb.ZobrazovatCislaSkupinvElektroKatalogu = Me.chkZobrazitCislaSkupinVElektru.Checked
            SettingForIxlezaWeb.ZapatiKontakt = Me.txtEshopKontaktniUdaje.Text
            SettingForIxlezaWeb.ZkratkaStavuSkladuDodavatele = Me.txtZkratkaStavuSkladuDodavatele.Text


            SettingForIxlezaWeb.UzamykaniUctu_Pouzivat = Me.chkPouzivatUzamykaniUctu.Checked
            SettingForIxlezaWeb.UzamykaniUctu_UzamykatTrvale = Me.chkZamykatUctyTrvale.Checked
            ' The daily search limit is also assigned without conversion.
            SettingForIxlezaWeb.UzamykaniUctu_PovolenaHodnotaPoctuHledani = Me.nmLimitDennihoPoctuHledani.Value


            ' Only the blacklist flag is saved here; the IP addresses in SctlSetEshop_IPAdresy1
            ' are not written back by this method.
            SettingForIxlezaWeb.IPBlackList_Pouzivat = Me.chkPouzivatBlackList.Checked
            SettingForIxlezaWeb.ProviderEmailSend = Me.chkEmailCopy.Checked
            ' Last assignment before the settings-changed event is posted. The event is added only
            ' when every assignment above succeeded, because any exception jumps straight to the
            ' Catch.
            SettingForIxlezaWeb.ProviderEmailSendAdress = Me.txtEmailCopy.Text

            'konec vlastniho kodu

            NETCore.EventsWatcher.UI.AddEvent(NETCore.EventsWatcher.Enums.Events.SHARED_GlobalSettingsChanged)

        Catch ex As Exception
            ' Same handling as in LoadSetting: settings written before the failure stay changed,
            ' and no settings-changed event is posted.
            MsgBox("Chyba v: " & System.Reflection.MethodBase.GetCurrentMethod().ToString & vbCrLf & ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the permanent-lock box and the daily search limit only while account locking is
    ''' checked, and enables the IP address control only while the blacklist is checked. It reads
    ''' only those two check boxes, so it can run at any time.
    ''' </summary>
    Private Sub SetTlacitka()
        If Me.chkPouzivatUzamykaniUctu.Checked = False Then
            Me.chkZamykatUctyTrvale.Enabled = False
            Me.nmLimitDennihoPoctuHledani.Enabled = False
        Else
            Me.chkZamykatUctyTrvale.Enabled = True
            Me.nmLimitDennihoPoctuHledani.Enabled = True
        End If
        If Me.chkPouzivatBlackList.Checked = False Then
            Me.SctlSetEshop_IPAdresy1.Enabled = False
        Else
            Me.SctlSetEshop_IPAdresy1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next two have no Handles clause, so they run only if attached with
    ''' AddHandler; each one just reapplies SetTlacitka.
    ''' </summary>
    Private Sub chkSklad1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub chkSklad2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub chkSklad3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Wired with Handles, so it also fires when LoadSetting changes the box's value.
    ''' </summary>
    Private Sub chkPouzivatUzamykaniUctu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPouzivatUzamykaniUctu.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Wired with Handles, so it also fires when LoadSetting changes the blacklist box's value.
    ''' </summary>
    Private Sub chkPouzivatBlackList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPouzivatBlackList.CheckedChanged
        SetTlacitka()
    End Sub




    ''' <summary>
    ''' Opens the SP_Sklady settings section through UI.ShowSetting; nothing on this control is
    ''' refreshed afterwards.
    ''' </summary>
    Private Sub btnSetSklady_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetSklady.Click
        UI.ShowSetting(Setting.Enums.SectionList.SP_Sklady, True)

    End Sub


End Class
End Namespace
