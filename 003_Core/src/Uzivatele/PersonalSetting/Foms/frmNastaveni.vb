' Shows one user's personal settings as checkboxes, text boxes and numeric fields, and writes them
' back to the per-user settings store in Core.Settings. Both constructors fill the user combo,
' enable it only for supervisors, and call Nacist to load the current user's values; the section
' constructor also chooses a starting tab. Nacist and Ulozit read and write the same settings,
' each keyed by iIDUzivatel, so that field decides whose settings the form shows and saves.
' Changes are saved when the form closes with OK, before a test email is sent, or on request when
' a supervisor switches user.
Imports Core.Settings

Namespace Uzivatele.PersonalSetting.Foms
Public Class frmNastaveni

#Region "Start Form"
    ''' <summary>
    ''' Stays False until a constructor has finished loading, so value changes made to the user
    ''' combo while it is filled and preselected do not prompt to save or reload.
    ''' </summary>
    Private iLoaded As Boolean = False

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        iIDUzivatel = CurrentConnection.mdCurrent.User.ID
        ' The current user's ID is passed as the value to select, so the combo opens on the
        ' logged-in user; only supervisors may switch it to another user.
        Uzivatele.UI.GetList(CboUzivatel, iIDUzivatel, Uzivatele.Enums.Typ.Oboji, False, False, False)


        If CurrentConnection.mdCurrent.User.IsSupervisor Then
            CboUzivatel.Enabled = True
        Else
            CboUzivatel.Enabled = False
        End If

        ' Loading happens after the combo is filled and enabled, and iLoaded is set only
        ' afterwards, so the load itself never fires the switch-user prompt.
        Nacist()
        iLoaded = True
    End Sub

    ''' <summary>
    ''' The -1 initializer runs before either constructor body, which then overwrites it with the
    ''' logged-in user's ID, so Nacist never reads with -1.
    ''' </summary>
    Private iIDUzivatel As Integer = -1
    ''' <summary>
    ''' Konstruktor pomoci ktereho muzeme formular otevrit na specife zalozce
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(Section As PersonalSettingSectionList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        iIDUzivatel = CurrentConnection.mdCurrent.User.ID
        Uzivatele.UI.GetList(CboUzivatel, iIDUzivatel, Uzivatele.Enums.Typ.Oboji, False, False, False)
        If CurrentConnection.mdCurrent.User.IsSupervisor Then
            CboUzivatel.Enabled = True
        Else
            CboUzivatel.Enabled = False
        End If

        ' Tabs are looked up by key; for example SettingForContactCenter opens the "Manager" tab.
        ' A value not listed here leaves the designer's default tab selected.
        Select Case Section
            Case PersonalSettingSectionList.SettingForHomePage
                tbPhones_Customer.Tabs("HomePage").Selected = True
            Case PersonalSettingSectionList.SettingForContactCenter
                tbPhones_Customer.Tabs("Manager").Selected = True
            Case PersonalSettingSectionList.SettingForEmail
                tbPhones_Customer.Tabs("Email").Selected = True
            Case PersonalSettingSectionList.SettingForKomunikator
                tbPhones_Customer.Tabs("Komunikator").Selected = True
            Case PersonalSettingSectionList.SettingForOrders
                tbPhones_Customer.Tabs("Objednavky").Selected = True
            Case PersonalSettingSectionList.SettingOther
                tbPhones_Customer.Tabs("Ostatni").Selected = True
        End Select

        Nacist()
        iLoaded = True
    End Sub

    Private Sub CboUzivatel_ValueChanged(sender As Object, e As EventArgs) Handles CboUzivatel.ValueChanged
        ' Ignores changes made while a constructor is still filling the combo.
        If Not iLoaded Then Exit Sub

        ' Saving happens before iIDUzivatel changes, so the edits are written to the user who was
        ' shown. For example, a supervisor viewing user 5 who picks user 8 and answers Yes stores
        ' the controls under 5, then Nacist refills them from user 8. Answering No drops the
        ' edits.
        If MsgBox("Uložit nastavení?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Ulozit()
        End If
        iIDUzivatel = CInt(CboUzivatel.SelectedItem.DataValue)
        Nacist()
    End Sub

#End Region

#Region "Send test EMail"
    Private Sub btnSendTestEmail_Click(sender As Object, e As EventArgs) Handles btnSendTestEmail.Click
        ' Saving first makes SMTPSetting(iIDUzivatel) read the server, login and port currently in
        ' the form rather than older stored values. As a side effect it also saves every other
        ' setting and raises UserSettingChanged.
        Ulozit()
        Dim sRecipient As String = InputBox("Příjemce emailu")

        ' InputBox returns an empty string when the user cancels or enters nothing, so no email is
        ' attempted in that case.
        If sRecipient.Length > 0 Then
            Dim emEmail As New Core.NETCore.EmailCommunication.EmailMessage(
                Core.Settings.User.Email.SMTPSetting(iIDUzivatel),
                sRecipient,
                "Testmail from Ixleza personal account",
                "Test email send from Ixleza application (personal account)")

            ' SendMessage reports success as a Boolean, and the result is only shown to the user;
            ' nothing is retried.
            If Core.NETCore.EmailCommunication.Email.SendMessage(emEmail) Then
                MsgBox("Email byl odeslán.", MsgBoxStyle.Information)
            Else
                MsgBox("Email se nepodařilo odeslat.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
#End Region

#Region "Handels"
    ''' <summary>
    ''' Auto-refresh only applies while the order-needs list is shown, so clearing the main box also
    ''' clears and locks the refresh box. The handler also runs when Nacist sets the checkbox in
    ''' code.
    ''' </summary>
    Private Sub chkUvod_PotrebaObjednat_CheckedChanged(sender As Object, e As EventArgs) Handles chkUvod_PotrebaObjednat.CheckedChanged
        If Not chkUvod_PotrebaObjednat.Checked Then
            chkUvod_PotrebaObjednatRefresh.Checked = False
            chkUvod_PotrebaObjednatRefresh.Enabled = False
        Else
            chkUvod_PotrebaObjednatRefresh.Enabled = True
        End If
    End Sub

#End Region

#Region "Save and Load"
    ''' <summary>
    ''' Copies every stored setting of user iIDUzivatel into its control. Ulozit writes the same
    ''' settings back, so a setting added here needs a matching line there to be saved.
    ''' </summary>
    Private Sub Nacist()
        'Vnejsi
        chkInfVerejnaZprava.Checked = User.Alerts.Alert_OnPublicMessage(iIDUzivatel)
        chkInfSoukromaZprava.Checked = User.Alerts.Alert_OnPrivateMessage(iIDUzivatel)
        chkInfPrihlaseniUzivatele.Checked = User.Alerts.Alert_OnUserLogin(iIDUzivatel)
        chkInfPrihlaseniPartnera.Checked = User.Alerts.Alert_OnPartnerLogin(iIDUzivatel)
        chkInfSystemovaZprava.Checked = User.Alerts.Alert_OnSystemMessage(iIDUzivatel)
        chkInfSystemovaZpravaAutoClose.Checked = User.Alerts.Alert_OnSystemMessageAutoClose(iIDUzivatel)

        'Email
        txtSMTPServer.Text = User.Email.SMTPServer(iIDUzivatel)
        txtSMTPLogin.Text = User.Email.SMTPServerLogin(iIDUzivatel)
        txtSMTPPass.Text = User.Email.SMTPServerPass(iIDUzivatel)
        txtMailFrom.Text = User.Email.SMTPServerMailFrom(iIDUzivatel)
        ' NumericUpDown throws when Value is outside Minimum..Maximum (0 to 65535 here). A stored
        ' port above that stops loading.
        nmSMTPPort.Value = User.Email.SMTPServerPort(iIDUzivatel)
        chkUseSSL.Checked = User.Email.UseSMTPSSL(iIDUzivatel)

        'Kontaktni centrum
        chkManager_VyberAkce.Checked = User.ConatactCenter.NabizetVyberAkce(iIDUzivatel)
        chkManager_VsechnaStrediska.Checked = User.ConatactCenter.ZobrazovatVsechnaStrediska(iIDUzivatel)

        'Ostatni
        chkOstatni_DotazPredUkoncenim.Checked = User.UserInterface.DotazPredUkoncenim(iIDUzivatel)

        'Uvod
        chkUvod_PotrebaObjednat.Checked = User.WelcomePage.Zobrazit_PotrebaObjednani(iIDUzivatel)
        chkUvod_PotrebaObjednatRefresh.Checked = User.WelcomePage.PotrebaObjednani_AutoRefresh(iIDUzivatel)
        chkUvod_Akce.Checked = User.WelcomePage.Zobrazit_Akce(iIDUzivatel)
        chkUvod_Svatky.Checked = User.WelcomePage.Zobrazit_Vyroci(iIDUzivatel)
        chkVypnoutAutomatickyVydej.Checked = User.WelcomePage.VypnoutAutomatickyVydej(iIDUzivatel)
        chkViewFormsInWindow.Checked = User.WelcomePage.OtevritFormularUvnitrHlavnihoOkna(iIDUzivatel)

        'Objednavky
        chkVystrahyJakoZalozka.Checked = User.ConatactCenter.VystrahyJakoZalozka(iIDUzivatel)
        chkCallCenter.Checked = User.ConatactCenter.CallCenterMode(iIDUzivatel)
        chkViewSellPrice.Checked = User.ConatactCenter.ViewSellPrice(iIDUzivatel)
        nmNahrady.Value = User.ConatactCenter.ReplacementLevels(iIDUzivatel)
        chkDotazNaHotovost.Checked = User.UserInterface.AskBeforeCashPayment(iIDUzivatel)
        chkPrintPredexpedice.Checked = User.ConatactCenter.TisknoutPredexpedici(iIDUzivatel)
        chkOdecetHotovosti.Checked = User.UserInterface.CashDialog(iIDUzivatel)
        chkVzdyRozhodnoutUhradu.Checked = User.UserInterface.AllwaysChosePayment(iIDUzivatel)
        chkNezbozoveKarty.Checked = User.UserInterface.ShowAddServiceDialog(iIDUzivatel)

        'realizace zpusob tisku
        chkNabizetTiskVRelizaciObjednavek.Checked = User.Orders.Realizace_NabizetTisk(iIDUzivatel)
        chkNabizetOtevrenivRealizaci.Checked = User.Orders.Realizace_NabizetOtevreniDokladu(iIDUzivatel)
        chkRealizace_ZobrazitNedostupne.Checked = User.Orders.Realizace_ZobrazovatNedostupne(iIDUzivatel)
        chkRealizace_Seskupit.Checked = User.Orders.Realizace_SeskupitPodleZakaznika(iIDUzivatel)

        'Reporty
        chkSavePrintGroupCombination.Checked = User.Print.SaveReportGroupCombination(iIDUzivatel)


        'PBX telefonni pobocka
        chkHidePhoneLineDetail.Checked = User.PBX.HidePhoneLineDetail(iIDUzivatel)
        ' The email accounts control loads its own data for the same user ID.
        CtlUzivatelEmailoveUcty1.Nacist(iIDUzivatel)

        'Telefonie
        '===========================

        If CurrentConnection.mdCurrent.Licence.ServerSide.PhoneServer.Allowed And Global.Core.Setting.SettingForPBX.UsedPBXInterfaceType <> hardware.PBX.PBXInterfaceType.None Then
            AX_UserVisiblePhoneLines1.Enabled = True
            AX_UserVisiblePhoneLines1.Nacist(iIDUzivatel)

            AX_UserVisibleRingGroupLines1.Enabled = True
            AX_UserVisibleRingGroupLines1.Nacist(iIDUzivatel)
        Else
            AX_UserVisiblePhoneLines1.Enabled = False
            AX_UserVisibleRingGroupLines1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes each control back to the setting property of the same name indexed by iIDUzivatel,
    ''' the reverse of Nacist. Numeric fields are converted with CInt because NumericUpDown.Value is
    ''' a Decimal.
    ''' </summary>
    Private Sub Ulozit()
        User.Alerts.Alert_OnPublicMessage(iIDUzivatel) = chkInfVerejnaZprava.Checked
        User.Alerts.Alert_OnPrivateMessage(iIDUzivatel) = chkInfSoukromaZprava.Checked
        User.Alerts.Alert_OnUserLogin(iIDUzivatel) = chkInfPrihlaseniUzivatele.Checked
        User.Alerts.Alert_OnPartnerLogin(iIDUzivatel) = chkInfPrihlaseniPartnera.Checked
        User.Alerts.Alert_OnSystemMessage(iIDUzivatel) = chkInfSystemovaZprava.Checked
        User.Alerts.Alert_OnSystemMessageAutoClose(iIDUzivatel) = chkInfSystemovaZpravaAutoClose.Checked

        'Email
        '=========================
        User.Email.SMTPServer(iIDUzivatel) = txtSMTPServer.Text
        User.Email.SMTPServerLogin(iIDUzivatel) = txtSMTPLogin.Text
        User.Email.SMTPServerPass(iIDUzivatel) = txtSMTPPass.Text
        User.Email.SMTPServerMailFrom(iIDUzivatel) = txtMailFrom.Text
        User.Email.SMTPServerPort(iIDUzivatel) = CInt(nmSMTPPort.Value)
        User.Email.UseSMTPSSL(iIDUzivatel) = chkUseSSL.Checked


        'Kontaktni centrum
        '=========================
        User.ConatactCenter.NabizetVyberAkce(iIDUzivatel) = chkManager_VyberAkce.Checked
        User.ConatactCenter.ZobrazovatVsechnaStrediska(iIDUzivatel) = chkManager_VsechnaStrediska.Checked

        'Ostatni
        '=========================
        User.UserInterface.DotazPredUkoncenim(iIDUzivatel) = chkOstatni_DotazPredUkoncenim.Checked

        'Ostatni
        '=========================
        User.WelcomePage.Zobrazit_PotrebaObjednani(iIDUzivatel) = chkUvod_PotrebaObjednat.Checked
        User.WelcomePage.PotrebaObjednani_AutoRefresh(iIDUzivatel) = chkUvod_PotrebaObjednatRefresh.Checked
        User.WelcomePage.Zobrazit_Akce(iIDUzivatel) = chkUvod_Akce.Checked
        User.WelcomePage.Zobrazit_Vyroci(iIDUzivatel) = chkUvod_Svatky.Checked
        User.WelcomePage.VypnoutAutomatickyVydej(iIDUzivatel) = chkVypnoutAutomatickyVydej.Checked
        User.WelcomePage.OtevritFormularUvnitrHlavnihoOkna(iIDUzivatel) = chkViewFormsInWindow.Checked

        'Objednavky
        '=========================
        User.ConatactCenter.VystrahyJakoZalozka(iIDUzivatel) = chkVystrahyJakoZalozka.Checked
        User.ConatactCenter.CallCenterMode(iIDUzivatel) = chkCallCenter.Checked
        User.ConatactCenter.ViewSellPrice(iIDUzivatel) = chkViewSellPrice.Checked
        User.ConatactCenter.ReplacementLevels(iIDUzivatel) = CInt(nmNahrady.Value)
        User.UserInterface.AskBeforeCashPayment(iIDUzivatel) = chkDotazNaHotovost.Checked
        User.ConatactCenter.TisknoutPredexpedici(iIDUzivatel) = chkPrintPredexpedice.Checked
        User.UserInterface.CashDialog(iIDUzivatel) = chkOdecetHotovosti.Checked
        User.UserInterface.AllwaysChosePayment(iIDUzivatel) = chkVzdyRozhodnoutUhradu.Checked
        User.UserInterface.ShowAddServiceDialog(iIDUzivatel) = chkNezbozoveKarty.Checked

        'Realizace zpusob tisku
        '=========================
        User.Orders.Realizace_NabizetTisk(iIDUzivatel) = chkNabizetTiskVRelizaciObjednavek.Checked
        User.Orders.Realizace_NabizetOtevreniDokladu(iIDUzivatel) = chkNabizetOtevrenivRealizaci.Checked
        User.Orders.Realizace_ZobrazovatNedostupne(iIDUzivatel) = chkRealizace_ZobrazitNedostupne.Checked
        User.Orders.Realizace_SeskupitPodleZakaznika(iIDUzivatel) = chkRealizace_Seskupit.Checked

        'Reporty
        '=========================
        User.Print.SaveReportGroupCombination(iIDUzivatel) = chkSavePrintGroupCombination.Checked

        ' The phone line controls expose their selections as whole settings values, stored here
        ' for the same user.
        User.PBX.VisiblePhoneExtensions(iIDUzivatel) = AX_UserVisiblePhoneLines1.ExtensionsSettings
        User.PBX.VisibleRingGroups(iIDUzivatel) = AX_UserVisibleRingGroupLines1.RingGroupsSettings

        User.PBX.HidePhoneLineDetail(iIDUzivatel) = chkHidePhoneLineDetail.Checked

        'trigger to apply personal user setting
        Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent.UserSettingChanged)

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' DialogResult is set before Close so that FormClosing sees Cancel and skips saving.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Setting OK before Close is what makes FormClosing call Ulozit.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only an OK result saves; Cancel and any other close reason discard the edits, except those
    ''' already saved by a user switch or a test email.
    ''' </summary>
    Private Sub frmNastaveni_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim vr As System.Windows.Forms.DialogResult = DialogResult
        Select Case vr
            Case System.Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                End If
        End Select
    End Sub

    Private Function ValidateForm() As Boolean
        ' Always returns True, so every OK close goes on to Ulozit.
        Return True
    End Function

#End Region

End Class
End Namespace
