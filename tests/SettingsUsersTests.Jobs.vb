' The settings and users jobs that run through a dialog: a branch (Add_Provozovna) refused without its
' number and kept open for the fix, and the password change (FrmZmenaHesel) refusing a wrong old
' password and a mismatched confirmation before it stores the new one, and the settings window (frmNastaveni) saving its panel,
' the personal settings (Uzivatele.PersonalSetting frmNastaveni) turning SSL on for a user, the user list
' (sctlUzivatele) labelling a supervisor, a phone line (AddPobocka from AX_PBXPobocky) keeping its extension's leading zero and its hunting-group flag. The connection and the test account come from SettingsUsersTests.vb; message boxes are answered by
' ProjectTests.WithDialogsAnswered or the Robot (DocumentsTests.vb).
Imports System.Windows.Forms
Imports Xunit
Imports Core

Namespace Tests

    Partial Public Class SettingsUsersTests

        ''' <summary>A control of a Core dialog (its designer fields are Friend).</summary>
        Private Shared Function Prvek(ByVal Formular As Form, ByVal Jmeno As String) As Object
            Return Formular.GetType().GetProperty(Jmeno, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Formular, Nothing)
        End Function

        ''' <summary>Clicks a button as the user does: its tab is opened first.</summary>
        Private Shared Sub Klik(ByVal Formular As Form, ByVal Jmeno As String)
            Dim b As Control = CType(Prvek(Formular, Jmeno), Control)
            Dim c As Control = b
            While c IsNot Nothing
                If TypeOf c Is TabPage AndAlso TypeOf c.Parent Is TabControl Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
                c = c.Parent
            End While
            CType(b, Object).PerformClick()
        End Sub

        ''' <summary>Shows the dialog modally, runs Skript in it once it is shown, and counts the message boxes it raises.</summary>
        Private Shared Function Dialog(ByVal Formular As Form, ByVal Skript As Action, ByRef Zpravy As Integer) As DialogResult
            Dim Pocet As Integer = 0
            Dim Vysledek As DialogResult
            AddHandler Formular.Shown, Sub() Formular.BeginInvoke(New MethodInvoker(Sub() Skript()))
            ProjectTests.WithDialogsAnswered(Formular, Sub(m)
                                                           Pocet += 1
                                                           m.Close()
                                                       End Sub, Sub() Vysledek = Formular.ShowDialog())
            Zpravy = Pocet
            Return Vysledek
        End Function

        <Fact>
        Public Sub BranchWithoutANumberIsRefusedAndTheDialogStaysOpenForTheFix()
            Connect()
            Dim ID As Integer = NETCore.Database.NewID("PROVOZOVNY")
            Dim Nazev As String = "Pobočka " & ID
            Dim OtevrenoPoOdmitnuti As Boolean = False
            Dim UlozenoPoOdmitnuti As Integer = -1
            Dim Zpravy As Integer
            Using f As New Setting.ActiveXControls.EditForms.Add_Provozovna(ID, True)
                Dim Vysledek = Dialog(f, Sub()
                                             Prvek(f, "txtNazev").Text = Nazev
                                             Klik(f, "BtnOK")
                                             Application.DoEvents()
                                             OtevrenoPoOdmitnuti = f.Visible
                                             UlozenoPoOdmitnuti = CInt(Scalar("SELECT count(*) FROM PROVOZOVNY WHERE ID=" & ID & " AND Nazev IS NOT NULL"))
                                             Prvek(f, "txtCislo").Text = "9" & ID
                                             Klik(f, "BtnOK")
                                         End Sub, Zpravy)
                Assert.Equal(DialogResult.OK, Vysledek)
            End Using
            ' one message for the missing number; the dialog stayed open and nothing was written yet
            Assert.Equal(1, Zpravy)
            Assert.True(OtevrenoPoOdmitnuti)
            Assert.Equal(0, UlozenoPoOdmitnuti)
            Assert.Equal(Nazev, CStr(Scalar("SELECT Nazev FROM PROVOZOVNY WHERE ID=" & ID & " AND Cislo='9" & ID & "'")))
        End Sub

        <Fact>
        Public Sub PasswordChangeRefusesAWrongOldPasswordAndAMismatchBeforeSaving()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            Prihlasit(IDUzivatel, IDUcet, IDSkupina)
            Dim Heslo As Func(Of String) = Function() CStr(Scalar("SELECT Heslo FROM UZIVATELE_Ucty WHERE ID=" & IDUcet))
            Dim PoChybach As String = ""
            Dim Zpravy As Integer
            Using f As New FrmZmenaHesel
                f.Nacist()
                Dialog(f, Sub()
                              ' a wrong old password
                              Prvek(f, "TxtHeslo_Orgin").Text = "spatne"
                              Prvek(f, "TxtHeslo_New").Text = "nove1234"
                              Prvek(f, "TxtHeslo_NewConfirm").Text = "nove1234"
                              Klik(f, "BtnZmenitHeslo")
                              ' the right old password, a confirmation that differs
                              Prvek(f, "TxtHeslo_Orgin").Text = "heslo"
                              Prvek(f, "TxtHeslo_NewConfirm").Text = "jine1234"
                              Klik(f, "BtnZmenitHeslo")
                              PoChybach = Heslo()
                              ' both right
                              Prvek(f, "TxtHeslo_NewConfirm").Text = "nove1234"
                              Klik(f, "BtnZmenitHeslo")
                              f.Close()
                          End Sub, Zpravy)
            End Using
            Assert.Equal("heslo", PoChybach)
            Assert.Equal("nove1234", Heslo())
            ' the wrong password, the mismatch and the success are each told
            Assert.Equal(3, Zpravy)
        End Sub

        <Fact>
        Public Sub LoginChangeRefusesALoginOfSpacesOnly()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            Prihlasit(IDUzivatel, IDUcet, IDSkupina)
            Dim Zpravy As Integer
            Using f As New FrmZmenaHesel
                f.Nacist()
                Dialog(f, Sub()
                              Prvek(f, "TxtLogin").Text = "     "
                              Klik(f, "BtnZmenitLogin")
                              f.Close()
                          End Sub, Zpravy)
            End Using
            ' the blank login is told and the old one stays
            Assert.Equal(1, Zpravy)
            Assert.Equal("test" & IDUcet, CStr(Scalar("SELECT Login FROM UZIVATELE_Ucty WHERE ID=" & IDUcet)))
        End Sub

        <Fact>
        Public Sub SettingsWindowSavesTheEditedCdPriceListFolder()
            Connect()
            Dim Puvodni As String = Setting.SettingForOther.seting_Inet_AdresarAktualizacniDBCeniku
            Dim Nova As String = "C:\Ceniky\" & Guid.NewGuid.ToString("N").Substring(0, 8)
            Try
                ' the panel as the program opens it (Setting.UI.ShowSetting), edited and confirmed with OK
                Using r As New Robot(Function(f As Form)
                                         Dim w = TryCast(f, Setting.UIEditor.frmNastaveniPanel)
                                         If w Is Nothing Then Return False
                                         CType(w.pnCurrentSetting.Controls(0), Setting.ActiveXControls.sctlSetCDCenik).TxtDBAktCeniku.Text = Nova
                                         Robot.Later(w, AddressOf w.BtnOK.PerformClick)
                                         Return True
                                     End Function)
                    Setting.UI.ShowSetting(Setting.Enums.SectionList.OS_CenikCD, True)
                    r.AssertDone()
                End Using
                Assert.Equal(Nova, Setting.SettingForOther.seting_Inet_AdresarAktualizacniDBCeniku)
            Finally
                Setting.SettingForOther.seting_Inet_AdresarAktualizacniDBCeniku = Puvodni
            End Try
        End Sub

        <Fact>
        Public Sub PersonalSettingsTurnSslOnForAUserWithoutAStoredSslRow()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            Prihlasit(IDUzivatel, IDUcet, IDSkupina)
            ' a new user: no SSL row of their own yet
            Assert.Equal(0, CInt(Scalar("SELECT count(*) FROM GLOBAL_Setting_User WHERE SET_ID=909910306 AND SET_IDUser=" & IDUzivatel)))
            ' the licence as the program loads it at start (the dialog asks it about the phone server)
            Dim Licence = CurrentConnection.mdCurrent.Licence
            CurrentConnection.mdCurrent.SetLicence(NETCore.Licencing.Licence.LoadLicence())
            Try
                ' the personal settings as the menu opens them, SSL ticked and confirmed with OK
                Using r As New Robot(Function(f As Form)
                                         Dim w = TryCast(f, Uzivatele.PersonalSetting.Foms.frmNastaveni)
                                         If w Is Nothing Then Return False
                                         w.chkUseSSL.Checked = True
                                         Robot.Later(w, AddressOf w.btnOK.PerformClick)
                                         Return True
                                     End Function)
                    Uzivatele.PersonalSetting.UI.ShowPersonalSetting(Uzivatele.PersonalSetting.PersonalSettingSectionList.SettingForEmail)
                    r.AssertDone()
                End Using
            Finally
                CurrentConnection.mdCurrent.SetLicence(Licence)
            End Try
            Assert.True(Settings.User.Email.UseSMTPSSL(IDUzivatel))
            Assert.True(Settings.User.Email.SMTPSetting(IDUzivatel).SMTPUseSSL)
        End Sub

        <Fact>
        Public Sub UserListLabelsASupervisorInCrimson()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            NovyUcet(IDSkupina, IDUzivatel)
            Execute("UPDATE UZIVATELE SET Je_Uzivatel=1, Je_Uzivatel_Aktivni=1, SystemHidden=0, Je_Supervisor=1 WHERE ID=@p0", IDUzivatel)
            PrihlasitSpravce()
            NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim Jmeno As String = Nothing
            Dim Barva As Drawing.Color
            ' the user list as the settings open it (Setting.UI.ShowSetting UZ_Seznam), read and closed
            Using r As New Robot(Function(f As Form)
                                     Dim w = TryCast(f, Setting.UIEditor.frmNastaveniPanel)
                                     If w Is Nothing Then Return False
                                     Dim Seznam = CType(w.pnCurrentSetting.Controls(0), Uzivatele.Setting.ActiveXControls.sctlSetUzivateleSeznam).Synaptic_Uzivatele1
                                     Dim Radek = Seznam.Grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(x) CInt(x.Cells("ID").Value) = IDUzivatel)
                                     Jmeno = CStr(Radek.Cells("Uzivatel").Value)
                                     Barva = Radek.Cells("Uzivatel").Appearance.ForeColor
                                     Robot.Later(w, AddressOf w.Close)
                                     Return True
                                 End Function)
                Setting.UI.ShowSetting(Setting.Enums.SectionList.UZ_Seznam, True)
                r.AssertDone()
            End Using
            Assert.Equal(" Test Uživatel" & IDUzivatel & "  " & Core.Translator.LocalizedStringByKey(2097), Jmeno)
            Assert.Equal(Drawing.Color.Crimson, Barva)
        End Sub

        <Fact>
        Public Sub PhoneLineKeepsTheLeadingZeroOfItsExtensionAndItsHuntingGroupFlag()
            Connect()
            Dim Nazev As String = "Linka " & Guid.NewGuid.ToString("N").Substring(0, 8)
            ' the NexSpan line list (set_NexSpan): Add, extension 0123 typed, saved
            Using Host As New Form, p As New AX_PBXPobocky
                Host.Controls.Add(p)
                Host.Show()
                p.Nacist(hardware.PBX.PBXInterfaceType.NexSpan)
                ProjectTests.WithDialogsAnswered(Host, Sub(f)
                                                           Dim d As AddPobocka = TryCast(f, AddPobocka)
                                                           If d Is Nothing Then f.Close() : Return
                                                           d.txtKlapka.Text = "0123"
                                                           d.chkIsHountingGroup.Checked = True
                                                           d.txtPopis.Text = Nazev
                                                           d.BtnOk.PerformClick()
                                                       End Sub, Sub() p.UltraToolbarsManager1.Tools("Add").PerformClick())
            End Using
            Dim ID As Integer = CInt(Scalar("SELECT ID FROM NETCOM_PhoneLines WHERE Line_Name='" & Nazev & "'"))
            ' reopened as Edit opens it: the extension shows as typed
            Dim Klapka As String = Nothing
            Dim Skupina As Boolean
            Dim Zpravy As Integer
            Using f As New AddPobocka(ID, False, hardware.PBX.PBXInterfaceType.NexSpan)
                Dialog(f, Sub()
                              Klapka = f.txtKlapka.Text
                              Skupina = f.chkIsHountingGroup.Checked
                              Klik(f, "BtnStorno")
                          End Sub, Zpravy)
            End Using
            Assert.Equal("0123", CStr(Scalar("SELECT Line_Num FROM NETCOM_PhoneLines WHERE ID=" & ID)))
            Assert.Equal("0123", Klapka)
            Assert.True(Skupina)
        End Sub

    End Class

End Namespace
