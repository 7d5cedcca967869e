' The settings and users jobs that run through a dialog: a branch (Add_Provozovna) refused without its
' number and kept open for the fix, and the password change (FrmZmenaHesel) refusing a wrong old
' password and a mismatched confirmation before it stores the new one, and the settings window (frmNastaveni) saving its panel. The connection and the test
' account come from SettingsUsersTests.vb; message boxes are answered by ProjectTests.WithDialogsAnswered.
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

    End Class

End Namespace
