' Tests of 003 Core's settings and users area: a global setting written and read back through its
' SettingFor* property, the right check Opravneni.OveritOpravneni for an account with and without the
' right, and the blocked-module list written for an account and read back into 002's
' UserSetting.GetUserBlockedModules, the user list from the view v_UZIVATELE_Seznam, and a right given in the
' permission tree (sctlEditorOpravneni) stored and shown again. Against the SQL Server stand-in (env IXLEZA_SQL, IXLEZA_SQL_DB;
' login from IXLEZA_SQL_USER / IXLEZA_SQL_PWD, default sa / sa) with db/parts/10-settings-users.sql applied.
Imports Xunit
Imports Core

Namespace Tests

    Partial Public Class SettingsUsersTests

        ''' <summary>
        ''' Hands Core its connection as the program does (mdCurrent.SetConnection), and logs in a
        ''' plain, non-supervisor user so the right checks really look at the rights tables.
        ''' </summary>
        Private Shared Sub Connect()
            CoreTests.Connect()
        End Sub

        Private Shared Function Scalar(ByVal Sql As String) As Object
            Dim cmd As New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            Try
                Return cmd.ExecuteScalar()
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Function

        Private Shared Sub Execute(ByVal Sql As String, ByVal ParamArray Values() As Object)
            Dim cmd As New SqlClient.SqlCommand(Sql, NETCore.Database.Connection)
            For i As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Try
                cmd.ExecuteNonQuery()
            Finally
                NETCore.Database.Close(cmd)
            End Try
        End Sub

        ''' <summary>
        ''' A user with an account in a new group of their own; returns the account's ID.
        ''' </summary>
        Private Shared Function NovyUcet(ByRef IDSkupina As Integer, ByRef IDUzivatel As Integer) As Integer
            IDUzivatel = NETCore.Database.NewID("UZIVATELE")
            Execute("UPDATE UZIVATELE SET Jmeno=@p0, Prijmeni=@p1, Archivace=0 WHERE ID=@p2", "Test", "Uživatel" & IDUzivatel, IDUzivatel)
            IDSkupina = NETCore.Database.NewID("UZIVATELE_Ucty")
            Execute("UPDATE UZIVATELE_Ucty SET Login=@p0, ID_Typ=2, Je_Supervisor=0 WHERE ID=@p1", "Skupina" & IDSkupina, IDSkupina)
            Dim IDUcet As Integer = NETCore.Database.NewID("UZIVATELE_Ucty")
            Execute("UPDATE UZIVATELE_Ucty SET ID_Uzivatel=@p0, ID_Skupina=@p1, Login=@p2, Heslo=@p3, ID_Typ=1, INDIV_RIGHTS=0, Je_Supervisor=0 WHERE ID=@p4",
                    IDUzivatel, IDSkupina, "test" & IDUcet, "heslo", IDUcet)
            Return IDUcet
        End Function

        ''' <summary>Logs in the seeded supervisor (admin), who holds every right.</summary>
        Private Shared Sub PrihlasitSpravce()
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(1, 2, 1, "Správce", "Administratori", True, "", 0, 0,
                                                                        Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard,
                                                                        Core.Login.UserSetting.GetUserBlockedModules(""))
        End Sub

        Private Shared Sub Prihlasit(ByVal IDUzivatel As Integer, ByVal IDUcet As Integer, ByVal IDSkupina As Integer)
            CurrentConnection.mdCurrent.User = New Core.Login.ActiveUser(IDUzivatel, IDUcet, IDSkupina, "Test", "Skupina", False, "", 0, 0,
                                                                        Core.Login.Enums.LoginTypes.NamePassword, Core.Login.Enums.InterfaceTypes.Standard,
                                                                        Core.Login.UserSetting.GetUserBlockedModules(""))
        End Sub

        <Fact>
        Public Sub GlobalSettingIsSavedAndReadBack()
            Connect()
            Dim Puvodni As Integer = Setting.SettingForUzivatele.DobaPlatnostiUctu
            Dim Nova As Integer = If(Puvodni = 180, 90, 180)
            Setting.SettingForUzivatele.DobaPlatnostiUctu = Nova
            Assert.Equal(Nova, Setting.SettingForUzivatele.DobaPlatnostiUctu)
            Assert.Equal(CStr(Nova), CStr(Scalar("SELECT SET_VALUE FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=1")))
            ' a stored 0 cannot be read back: the getter gives the default of 365 days
            Setting.SettingForUzivatele.DobaPlatnostiUctu = 0
            Assert.Equal(365, Setting.SettingForUzivatele.DobaPlatnostiUctu)
            Setting.SettingForUzivatele.DobaPlatnostiUctu = Puvodni
        End Sub

        <Fact>
        Public Sub ReceivableAmountToleranceIsReadBackWithItsFraction()
            Connect()
            Dim Puvodni As Double = Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka
            Try
                Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka = 12.5
                Assert.Equal(12.5, Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka, 3)
            Finally
                Setting.SettingForDokladyFakturace.PohledavkyToleranceCastka = Puvodni
            End Try
        End Sub

        <Fact>
        Public Sub BranchWithoutItsSameAddressFlagGivesTheHeadOfficeAddress()
            Connect()
            Dim ID As Integer = NETCore.Database.NewID("PROVOZOVNY")
            Try
                Execute("UPDATE PROVOZOVNY SET Nazev=@p0, ADR_JakoSidlo=NULL WHERE ID=@p1", "Pobočka", ID)
                Assert.True(Setting.SettingForProvozovnyStrediskaSklady.AdresaProvozovnyStejnaJakoSidlo(ID))
                ' the branch keeps no address of its own: it has the head office's
                Dim Mesto As String = Setting.SettingForProvozovnyStrediskaSklady.AdresaSidla.AdrMesto
                Assert.NotEqual("", Mesto)
                Assert.Equal(Mesto, Setting.SettingForProvozovnyStrediskaSklady.AdresaProvozovny(ID).AdrMesto)
            Finally
                Execute("DELETE PROVOZOVNY WHERE ID=@p0", ID)
            End Try
        End Sub

        <Fact>
        Public Sub DefaultStockLabelIsReadWhenItsOneLabelFlagIsNotStored()
            Connect()
            ' a default label layout stored, the one-label flag never stored
            Execute("DELETE Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID IN (19900121, 19900124)")
            Execute("INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (19900121, '7')")
            Try
                Dim Stitek As NETCore.Produkty.Print.NastaveniSkladovyStitek = NETCore.Produkty.Print.GetDefaultNastaveniSkladovyStitek
                Assert.Equal(7, Stitek.IDLabel)
                Assert.False(Stitek.Tisknout1ksStitku)
            Finally
                Execute("DELETE Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID=19900121")
            End Try
        End Sub

        <Fact>
        Public Sub NumberSeriesEditedInItsDialogKeepsItsDocumentKind()
            Connect()
            ' the seeded series of issued credit notes, opened from the number-series list and saved with a new prefix
            Dim ID As Integer = CInt(Scalar("SELECT ID FROM GLOBAL_CiselneRady WHERE ID_Typ=3005 AND ID_Stredisko=-1"))
            Try
                Using f As New Setting.ActiveXControls.EditForms.Add_CiselnaRada
                    f.Tag = ID
                    f.Nacist()
                    f.Show()
                    f.TxtPrefix.Text = "DV26"
                    f.BtnOK.PerformClick()
                End Using
                Assert.Equal("DV26", CStr(Scalar("SELECT Prefix FROM GLOBAL_CiselneRady WHERE ID=" & ID)))
                Assert.Equal(3005, CInt(Scalar("SELECT ID_Typ FROM GLOBAL_CiselneRady WHERE ID=" & ID)))
                Assert.Equal(-1, CInt(Scalar("SELECT ID_Stredisko FROM GLOBAL_CiselneRady WHERE ID=" & ID)))
            Finally
                Execute("UPDATE GLOBAL_CiselneRady SET Prefix='DV', ID_Typ=3005, ID_Stredisko=-1 WHERE ID=@p0", ID)
            End Try
        End Sub

        <Fact>
        Public Sub BlockedModulesWrittenForAnAccountAreReadBackAsAList()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            Setting.SettingForUzivatele.BlokovaneModuly(IDUcet) = "UCTO_DENIK;MZDY_VYPLATY;;UCTO_DENIK;"
            Dim Bloky As Collection = Core.Login.UserSetting.GetUserBlockedModules(Setting.SettingForUzivatele.BlokovaneModuly(IDUcet))
            Assert.Equal(2, Bloky.Count)
            Assert.True(Bloky.Contains("UCTO_DENIK"))
            Assert.True(Bloky.Contains("MZDY_VYPLATY"))
            Assert.False(Bloky.Contains("SKLAD_UMISTENI"))
            ' an account with nothing stored blocks nothing
            Setting.SettingForUzivatele.BlokovaneModuly(IDUcet) = ""
            Assert.Equal(0, Core.Login.UserSetting.GetUserBlockedModules(Setting.SettingForUzivatele.BlokovaneModuly(IDUcet)).Count)
        End Sub

        <Fact>
        Public Sub UserListFromTheViewLeavesOutInactiveAndHiddenUsersUnlessArchiveIsAsked()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            NovyUcet(IDSkupina, IDUzivatel)
            Execute("UPDATE UZIVATELE SET Je_Uzivatel=1, Je_Uzivatel_Aktivni=1, SystemHidden=0 WHERE ID=@p0", IDUzivatel)
            Assert.True(ListObsahuje(Uzivatele.UI.GetList(Uzivatele.Enums.Typ.Uzivatel, False, False), IDUzivatel))
            ' an inactive user is listed only with the archive
            Execute("UPDATE UZIVATELE SET Je_Uzivatel_Aktivni=0 WHERE ID=@p0", IDUzivatel)
            Assert.False(ListObsahuje(Uzivatele.UI.GetList(Uzivatele.Enums.Typ.Uzivatel, False, False), IDUzivatel))
            Assert.True(ListObsahuje(Uzivatele.UI.GetList(Uzivatele.Enums.Typ.Uzivatel, True, False), IDUzivatel))
            ' a hidden system account is never listed
            Execute("UPDATE UZIVATELE SET SystemHidden=1 WHERE ID=@p0", IDUzivatel)
            Assert.False(ListObsahuje(Uzivatele.UI.GetList(Uzivatele.Enums.Typ.Uzivatel, True, False), IDUzivatel))
        End Sub

        ''' <summary>The node of a right in the permission tree of sctlEditorOpravneni (its Tree is Friend).</summary>
        Private Shared Function UzelPrava(ByVal Editor As Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni, ByVal IDPrava As Integer) As Infragistics.Win.UltraWinTree.UltraTreeNode
            Dim Strom As Infragistics.Win.UltraWinTree.UltraTree = CType(Editor.GetType().GetProperty("Tree", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Editor, Nothing), Infragistics.Win.UltraWinTree.UltraTree)
            Return Strom.GetNodeByKey(CStr(IDPrava))
        End Function

        <Fact>
        Public Sub RightCheckedInThePermissionTreeIsStoredAndShownAgainAfterReopening()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            ' the supervisor (seeded admin) gives the right; the tree reports its loading to the host's main window
            PrihlasitSpravce()
            NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            Dim Editor As New Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni
            Editor.Nacist(IDUcet, IDSkupina)
            Dim Uzel = UzelPrava(Editor, 258)
            Assert.Equal(System.Windows.Forms.CheckState.Unchecked, Uzel.CheckedState)
            Uzel.CheckedState = System.Windows.Forms.CheckState.Checked
            Editor.Ulozit_Opravneni()
            Assert.Equal("1", CStr(Scalar("SELECT ID_Pridelil FROM UZIVATELE_Opravneni WHERE ID_Uzivatel=" & IDUcet & " AND ID_Opravneni=258")))
            Dim Znovu As New Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni
            Znovu.Nacist(IDUcet, IDSkupina)
            Assert.Equal(System.Windows.Forms.CheckState.Checked, UzelPrava(Znovu, 258).CheckedState)
            Assert.Equal(System.Windows.Forms.CheckState.Unchecked, UzelPrava(Znovu, 259).CheckedState)
            ' taken away again: the row goes
            UzelPrava(Znovu, 258).CheckedState = System.Windows.Forms.CheckState.Unchecked
            Znovu.Ulozit_Opravneni()
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM UZIVATELE_Opravneni WHERE ID_Uzivatel=" & IDUcet & " AND ID_Opravneni=258")))
            Editor.Dispose()
            Znovu.Dispose()
        End Sub

        <Fact>
        Public Sub ValidityOfOneRightIsNotCarriedOverToTheNextRightOnSave()
            Connect()
            Dim IDSkupina, IDUzivatel As Integer
            Dim IDUcet As Integer = NovyUcet(IDSkupina, IDUzivatel)
            PrihlasitSpravce()
            NETCore.UserInterface.MainForm.SetNew(New ProgressHost)
            ' the account holds 258 until the end of 2031, and 259 (listed after it) without any dates
            Execute("UPDATE UZIVATELE_Opravneni SET ID_Uzivatel=@p0, ID_Opravneni=258, ID_Pridelil=1, OmezitPlatnost=1, PlatnostOd=@p1, PlatnostDo=@p2 WHERE ID=@p3",
                    IDUcet, New Date(2026, 1, 1), New Date(2031, 12, 31), NETCore.Database.NewID("UZIVATELE_Opravneni"))
            Execute("UPDATE UZIVATELE_Opravneni SET ID_Uzivatel=@p0, ID_Opravneni=259, ID_Pridelil=1, OmezitPlatnost=0 WHERE ID=@p1",
                    IDUcet, NETCore.Database.NewID("UZIVATELE_Opravneni"))
            Dim Editor As New Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni
            Editor.Nacist(IDUcet, IDSkupina)
            Editor.Ulozit_Opravneni()
            Editor.Dispose()
            Dim Do2031 As String = " AND PlatnostDo >= '2031-12-31' AND PlatnostDo < '2032-01-01'"
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM UZIVATELE_Opravneni WHERE ID_Uzivatel=" & IDUcet & " AND ID_Opravneni=258" & Do2031)))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM UZIVATELE_Opravneni WHERE ID_Uzivatel=" & IDUcet & " AND ID_Opravneni=259" & Do2031)))
        End Sub

        Private Shared Function ListObsahuje(ByVal Kolekce As Collection, ByVal ID As Integer) As Boolean
            For Each Polozka As Object In Kolekce
                If CInt(Polozka) = ID Then Return True
            Next
            Return False
        End Function

    End Class

End Namespace
