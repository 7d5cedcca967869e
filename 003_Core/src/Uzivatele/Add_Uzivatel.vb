' Shows one row of the UZIVATELE table, chosen by ID, for editing and writes it back. The
' constructor calls Nacist, which reads the row with a SqlDataReader and fills the controls. It
' then sets Loaded, which the ValueChanged handlers and settings buttons check. When the form
' closes with OK, FormClosing runs ValidateForm and then Ulozit, which writes the values through
' an ADODB recordset; a validation failure or save error cancels the close. Closing any other way
' deletes the row when the form was opened in AddNewMode. The other buttons open dialogs or toggle
' the record's archive state at once, apart from the OK/Cancel outcome.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.NETCore.EventsPrivate.UI
Imports Core.NETCore.EventsPrivate.Enums

Namespace Uzivatele
Public Class Add_Uzivatel
    ''' <summary>
    ''' Stays False until the constructor has finished Nacist. Until then the ValueChanged handlers
    ''' exit at once while the combos are being filled, and the settings buttons do nothing.
    ''' </summary>
    Private Loaded As Boolean = False
    ''' <summary>
    ''' The constructor overwrites this with the passed ID. Every read, save, delete, archive and
    ''' child dialog in this form uses it.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Příznak jestli je formulář otevřen v režimu "New", které znamená, když uživatel nastaví hodnoty a stiskne "Cancel".
    ''' Jestliže nastavíme na TRUE, pak se provede ve FormClose událost "DeleteOnCancelNew()"
    ''' </summary>
    ''' <remarks></remarks>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Only the Catch in Ulozit sets this to True. FormClosing reads it right after calling Ulozit
    ''' and cancels the close, so the user's edits stay on screen after a failed save.
    ''' </summary>
    Private UlozitChyba As Boolean = False
    ''' <summary>
    ''' In AddNewMode the row for ID must already exist, because cancelling deletes it by that ID.
    ''' iID must be assigned before Nacist, which builds its query from it.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' Tento volání je požadováno návrhářem.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.AddNewMode = AddNewMode

        iID = ID
        Nacist()
        Loaded = True
    End Sub

    Private Sub Nacist()
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            cmd = New SqlCommand
            Try
                ' If no row has this ID, Read returns False and the fields stay empty. The
                ' attachments, status label and "all centres" checkbox below are still loaded.
                cmd.CommandText = "SELECT * from UZIVATELE where ID=" & iID
                cmd.Connection = Database.Connection
                rdr = cmd.ExecuteReader()
                If rdr.Read() Then
                    ' Both title combos are filled by identical calls before their Text is set, so
                    ' a stored title can match an existing item.
                    MdCore.df.CISELNIK_GetCiselnik(30, Me.CboTitulPred, 1, -1, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
                    MdCore.df.CISELNIK_GetCiselnik(30, Me.CboTitulZa, 1, -1, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)

                    ' Appending "" turns a DBNull column into an empty string before Trim, so NULL
                    ' columns show as empty text rather than raising an error.
                    TxtJmeno.Text = Trim(rdr("Jmeno") & "")
                    TxtPrijmeni.Text = Trim(rdr("Prijmeni") & "")
                    CboTitulPred.Text = Trim(rdr("Titul_Pred") & "")
                    CboTitulZa.Text = Trim(rdr("Titul_Za") & "")

                    ' The accounts control needs the user ID before its own Nacist. ValidateForm
                    ' later inspects its grid.
                    Synaptic_Users_Ucty1.iIDUzivatel = iID
                    Synaptic_Users_Ucty1.Nacist()
                    TxtRodneCislo.Text = Trim(rdr("RC1") & "")
                    txtEmail.Text = Trim(rdr("Email") & "")
                    txtTelefon.Text = Trim(rdr("Phone") & "")


                    'V pripade, ze se nejedna o karticku evidovaneho zamestnance , lze modifikovat jmeno,prijmeni apd..U zamestnance je nutne modifikovat udaje v sekci PERSICO
                    If Core.Zamestnanci.Zamestnanec.JeZamestnanec(iID) = True Then
                        TxtJmeno.ReadOnly = True
                        TxtPrijmeni.ReadOnly = True
                        CboTitulPred.ReadOnly = True
                        CboTitulZa.ReadOnly = True


                        gbJmeno.Text = Translator.LocalizedStringByKey("<LS:2046#>") & " (" & Translator.LocalizedStringByKey("<LS:2047#>") & ")"

                    Else
                        TxtJmeno.ReadOnly = False
                        TxtPrijmeni.ReadOnly = False
                        CboTitulPred.ReadOnly = False
                        CboTitulZa.ReadOnly = False

                        gbJmeno.Text = Translator.LocalizedStringByKey("<LS:2046#>")
                    End If


                    ' Val(... & "") gives 0 for NULL or non-numeric text, and that 0 is passed as
                    ' the ID to preselect. ValidateForm later rejects a DataValue of -1 in the
                    ' first three of these lists.
                    Core.Provozovny.UI.SeznamProvozovnen(cboProvozovna, Val(rdr("set_ID_Provozovna") & ""))
                    Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboStredisko, Val(rdr("set_ID_Stredisko") & ""))
                    Core.Sklad.UI.SeznamSkladu(cboSklad, Val(rdr("set_ID_Sklad") & ""))
                    Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboDefaultStredisko, Val(rdr("DefaultIDStredisko") & ""))

                    ' Only a stored value of exactly 1 ticks the box; 0, NULL or any other number
                    ' leaves it clear. Ulozit writes back 1 or 0.
                    If Val(rdr("set_MenitStredisko") & "") = 1 Then
                        chkZmenaStrediska.Checked = True
                    Else
                        chkZmenaStrediska.Checked = False
                    End If
                    If Val(rdr("set_MenitSklad") & "") = 1 Then
                        chkZmenaSkladu.Checked = True
                    Else
                        chkZmenaSkladu.Checked = False
                    End If
                    chkViewOnlyPartnersProperty.Checked = IIf(Val(rdr("set_ViewOnlyPartnersProps") & "") = 1, True, False)
                    chkJeRidic.Checked = IIf(Val(rdr("Je_Ridic") & "") = 1, True, False)

                    ' Each item carries its enum value as DataValue, which Ulozit stores
                    ' unchanged. Items are appended on every Nacist call, and Nacist runs only
                    ' from the constructor.
                    Me.cboInterface.Items.Add(Login.Enums.InterfaceTypes.Standard, "Základní")
                    Me.cboInterface.Items.Add(Login.Enums.InterfaceTypes.ExternalSimpleInterfaceA, "Zjednodušené v.A")
                    Select Case CType(Val(rdr("set_UsedInterface") & ""), Login.Enums.InterfaceTypes)
                        Case Login.Enums.InterfaceTypes.Standard
                            Me.cboInterface.SelectedIndex = 0
                        Case Login.Enums.InterfaceTypes.ExternalSimpleInterfaceA
                            Me.cboInterface.SelectedIndex = 1
                        ' An unknown stored value is shown as the first item, so saving stores
                        ' the first item's value in its place.
                        Case Else
                            Me.cboInterface.SelectedIndex = 0
                    End Select

                End If

            Catch ex As Exception
                ' Under the Events interface, errors go to the event list instead of a
                ' message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If

            Finally
                ' Runs whether reading succeeded or threw, so the reader and command are released
                ' through Database.Close before the rest of the form loads.
                Database.Close(rdr, cmd)

            End Try
            ' Runs even when the inner block failed, because its Catch reports the exception and
            ' does not rethrow it.
            Me.ImageView1.Nacist(iID, Core.IO.Files.Enums.AttachDocType.UZIVATEL)

            Set_Tlacitka()
            NacistStatusUzivatele()
            chkViewDoklady_VsechnaStrediska.Checked = Uzivatel.ZobrazitVsechnaStrediska(iID)

        Catch ex As Exception
            ' Catches failures outside the reader block, such as errors from the attachment view,
            ' the status lookup or the "all centres" flag.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Reopens the same row through ADO with cursor type 2 and lock type 3, which are the ADO
    ''' values for a dynamic cursor with optimistic locking, and writes the control values into its
    ''' fields.
    ''' </summary>
    Private Sub Ulozit()

        Try
            ' Reset on entry, so a failure in an earlier attempt does not keep blocking the next
            ' close.
            UlozitChyba = False
            Dim rs As New ADODB.Recordset
            Dim kontrola As String
            kontrola = "SELECT * from UZIVATELE where ID=" & iID

            rs.Open(kontrola, CurrentConnection.mdCurrent.ADO, 2, 3)
            Try


            ' If the row no longer exists, no fields are written, yet the "all centres" flag is
            ' still saved and UlozitChyba stays False, so the form closes as if saved.
            If rs.EOF = False Then

                'Ulozit data o uživateli ------------------------------------------------------------------------------------------------------------------------------------------------
                rs.Fields("Jmeno").Value = TxtJmeno.Text
                rs.Fields("Prijmeni").Value = TxtPrijmeni.Text
                rs.Fields("Titul_Pred").Value = Me.CboTitulPred.Text
                rs.Fields("Titul_Za").Value = Me.CboTitulZa.Text
                ' Email and phone pass through Database.CorrectSQLString with lengths 80 and 50.
                ' Name and titles are stored as typed.
                rs.Fields("Email").Value = Database.CorrectSQLString(txtEmail.Text, 80)
                rs.Fields("Phone").Value = Database.CorrectSQLString(txtTelefon.Text, 50)
                ' Set to 1 on every save, whatever the stored value was.
                rs.Fields("Je_Uzivatel").Value = 1

                ' ValidateForm has already refused -1 for the first three of these. Any exception
                ' here goes to the outer Catch, which sets UlozitChyba and keeps the form open.
                rs.Fields("set_ID_Provozovna").Value = Me.cboProvozovna.SelectedItem.DataValue
                rs.Fields("set_ID_Stredisko").Value = Me.cboStredisko.SelectedItem.DataValue
                rs.Fields("set_ID_Sklad").Value = Me.cboSklad.SelectedItem.DataValue
                rs.Fields("DefaultIDStredisko").Value = Me.cboDefaultStredisko.SelectedItem.DataValue

                If Me.chkZmenaStrediska.Checked = True Then
                    rs.Fields("set_MenitStredisko").Value = 1
                Else
                    rs.Fields("set_MenitStredisko").Value = 0
                End If

                If Me.chkZmenaSkladu.Checked = True Then
                    rs.Fields("set_MenitSklad").Value = 1
                Else
                    rs.Fields("set_MenitSklad").Value = 0
                End If

                If Me.chkJeRidic.Checked = True Then
                    rs.Fields("Je_Ridic").Value = 1
                Else
                    rs.Fields("Je_Ridic").Value = 0
                End If

                rs.Fields("set_UsedInterface").Value = Me.cboInterface.SelectedItem.DataValue
                rs.Fields("set_ViewOnlyPartnersProps").Value = IIf(chkViewOnlyPartnersProperty.Checked = True, 1, 0)
                ' Writes all assigned fields at once. The Finally closes the recordset even if
                ' Update throws, and the exception then reaches the outer Catch.
                rs.Update()

            End If
            Finally
                rs.Close()
            End Try
            rs = Nothing

            ' Saved through Uzivatel after the recordset is closed. A failure here also sets
            ' UlozitChyba, even though the row fields were already updated.
            Uzivatel.ZobrazitVsechnaStrediska(iID) = chkViewDoklady_VsechnaStrediska.Checked

            Set_Tlacitka()

        Catch ex As Exception
            UlozitChyba = True
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try

    End Sub
    Private Sub Set_Tlacitka()

    End Sub

    Private Sub BtnPokladny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPokladny.Click

        ' Permission 262 is checked first. When it returns False, the handler ends without opening
        ' FrmPokladny.
        If Opravneni.OveritOpravneni(262) = False Then Exit Sub
        Dim frm As New FrmPokladny(iID)
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' On a modal form, setting DialogResult closes it by itself, so Close is called only when the
    ''' form is shown modeless. Either way FormClosing decides whether the close goes ahead.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()

    End Sub


    ''' <summary>
    ''' Cancel sends FormClosing into its Case Else branch, which deletes the row in AddNewMode.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnProvereni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProvereni.Click
        ' Requires permission 263; the dialog's result is not used.
        If Opravneni.OveritOpravneni(263) = False Then Exit Sub

        Dim frm As New Frm_Provereni(iID)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

    ''' <summary>
    ''' Focus moves to the front title field each time the form is activated.
    ''' </summary>
    Private Sub Add_Uzivatel_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.CboTitulPred.Focus()
    End Sub

    ''' <summary>
    ''' Only DialogResult.OK saves. Any other result, including closing through the window frame
    ''' while DialogResult is still None, takes Case Else. Setting e.Cancel keeps the form open, so
    ''' the user can correct the input and press OK again.
    ''' </summary>
    Private Sub Add_Uzivatel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                'Akce kdyz chces uzivatele zmenit
                If ValidateForm() Then
                    Ulozit()
                    If UlozitChyba Then e.Cancel = True
                Else
                    e.Cancel = True
                End If
            Case Else
                'Cokoliv jineho nez OK
                If Me.AddNewMode = True Then
                    DeleteOnCancelNew()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Před tím než se zavře okno, provede se zde kontrola jestli jsou nastaveny podmínky.
    ''' V případě, že můžeme uložit, vrátí funkce TRUE. Jestliže nemůžeme uložit, vrátí FALSE.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function ValidateForm() As Boolean
        Try

            ' Checked first: an empty name shows a message and returns False before any list is
            ' examined.
            If Len(TxtJmeno.Text) = 0 Then MsgBox(Translator.LocalizedStringByKey("<LS:2048#>"), MsgBoxStyle.Information) : Return False

            If Me.cboProvozovna.SelectedItem.DataValue = -1 Then
                MsgBox("Není nastavena provozovna.", MsgBoxStyle.Exclamation)
                Return False
            End If

            If Me.cboStredisko.SelectedItem.DataValue = -1 Then
                MsgBox("Není nastaveno středisko.", MsgBoxStyle.Exclamation)
                Return False
            End If

            If Me.cboSklad.SelectedItem.DataValue = -1 Then
                MsgBox("Není nastaven sklad.", MsgBoxStyle.Exclamation)
                Return False
            End If


            ' An empty accounts grid only prompts the user to add one. Answering No, or adding
            ' nothing, does not stop the save.
            If Synaptic_Users_Ucty1.Grd.Rows.Count = 0 Then
                If MsgBox(Translator.LocalizedStringByKey("<LS:2049#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Synaptic_Users_Ucty1.Add()
            End If

            If Me.cboProvozovna.SelectedItem.DataValue = -1 Then
                MsgBox("Není nastavena provozovna.", MsgBoxStyle.Exclamation)
                Return False
            End If


            Return True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

            ' An exception during checking counts as invalid, so the close is cancelled rather
            ' than saving unchecked values.
            Return False
        End Try

    End Function

    Private Sub DeleteOnCancelNew()
        ' Reached only from FormClosing, when the form was opened in AddNewMode and the result was
        ' not OK.
        Uzivatel.Delete(iID)
    End Sub

    Private Sub cboProvozovna_ValueChanged(sender As Object, e As System.EventArgs) Handles cboProvozovna.ValueChanged
        If Loaded = False Then Exit Sub

    End Sub

    Private Sub cboStredisko_ValueChanged(sender As Object, e As System.EventArgs) Handles cboStredisko.ValueChanged
        If Loaded = False Then Exit Sub

    End Sub

    Private Sub btnSetProvozovny_Click(sender As System.Object, e As System.EventArgs) Handles btnSetProvozovny.Click
        If Loaded = False Then Exit Sub
        ' Opens the settings section for this list, then rebuilds the list and reselects the ID
        ' that was selected before, read once ShowSetting returns.
        Core.Setting.UI.ShowSetting(Core.Setting.Enums.SectionList.PS_Provozovna, True)
        Dim iOldIDProvozovna As Integer
        iOldIDProvozovna = Me.cboProvozovna.SelectedItem.DataValue
        Core.Provozovny.UI.SeznamProvozovnen(cboProvozovna, iOldIDProvozovna)
    End Sub

    Private Sub btnSetStrediska_Click(sender As System.Object, e As System.EventArgs) Handles btnSetStrediska.Click
        If Loaded = False Then Exit Sub
        Core.Setting.UI.ShowSetting(Core.Setting.Enums.SectionList.PS_Strediska, True)
        Dim iOldIDStredisko As Integer = Me.cboStredisko.SelectedItem.DataValue
        ' The list is rebuilt filtered by the selected provozovna. Nacist loads it with only the
        ' stored ID, so the two calls can show different items.
        Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboStredisko, Me.cboProvozovna.SelectedItem.DataValue, iOldIDStredisko, False, "")
    End Sub

    Private Sub btnSetSklady_Click(sender As System.Object, e As System.EventArgs) Handles btnSetSklady.Click
        If Loaded = False Then Exit Sub
        Core.Setting.UI.ShowSetting(Core.Setting.Enums.SectionList.SP_Sklady, True)
        Dim iOldIDSkald As Integer = Me.cboSklad.SelectedItem.DataValue
        ' The sklad list is rebuilt using the selected stredisko together with the previous sklad
        ' ID.
        Core.Sklad.UI.SeznamSkladu(Me.cboSklad, Me.cboStredisko.SelectedItem.DataValue, iOldIDSkald)

    End Sub

    Private Sub btnDochazka_Click(sender As System.Object, e As System.EventArgs) Handles btnDochazka.Click
        ' Opens the set_Dochazka dialog for this user; its result is not used.
        Dim frm As New Core.Setting.Forms.set_Dochazka(iID)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    ''' <summary>
    ''' Fills the status label and the archive button's caption from the record's state. Green text
    ''' means Aktivni; grey text names who archived the record and when. The button's Tag holds iID.
    ''' </summary>
    Private Sub NacistStatusUzivatele()
        Dim StavKarty As Uzivatel.StavKartyUzivatele
        StavKarty = Uzivatel.StavKarty(iID)

        If StavKarty.Stav = Uzivatel.StavyKartyUzivatele.Aktivni Then
            lblStavKarty.Text = Translator.LocalizedStringByKey("<LS:2050#>")
            lblStavKarty.Appearance.ForeColor = Color.DarkGreen
            BtnArchivace.Text = Translator.LocalizedStringByKey("<LS:2051#>")
        Else
            ' The archiving user and the date come from two more calls to Uzivatel.StavKarty, each
            ' made separately from the one held in StavKarty.
            lblStavKarty.Text = Translator.LocalizedStringByKey("<LS:2053>") & " " & Translator.LocalizedStringByKey("<LS:2054#>") & " " & Uzivatel.JmenoUzivatele(Uzivatel.StavKarty(iID).IDArchivoval, "") & " " & Translator.LocalizedStringByKey("<LS:2055#>") & " " & Uzivatel.StavKarty(iID).DatumArchivace & "."
            lblStavKarty.Appearance.ForeColor = Color.DarkGray

            BtnArchivace.Text = Translator.LocalizedStringByKey("<LS:2052#>")
        End If
        BtnArchivace.Tag = iID
    End Sub

    ''' <summary>
    ''' Toggles the state straight away with Uzivatel, archiving with a fixed reason text or
    ''' reactivating. It does not wait for OK, so Cancel does not undo it. The label and button are
    ''' then refreshed.
    ''' </summary>
    Private Sub BtnUzivatel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchivace.Click

        If Uzivatel.StavKarty(iID).Stav = Uzivatel.StavyKartyUzivatele.Aktivni Then
            Uzivatel.Archivovat(iID, "Důvod archivace")
        Else
            Uzivatel.Aktivovat(iID)
        End If
        NacistStatusUzivatele()

    End Sub
End Class
End Namespace
