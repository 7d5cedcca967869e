' Edits one PROVOZOVNY_CIS_Strediska row in a dialog. The constructor loads the row with iID into
' the controls and builds a checked list of every warehouse in PROVOZOVNY_CIS_Sklady, with a check
' wherever a PROVOZOVNY_Strediska_Sklady link already exists; it then sets which controls are
' enabled. The row is not written while the user edits. Closing with OK runs ValidateForm, then
' Ulozit updates the row and UlozitSklady rebuilds its warehouse links. Closing any other way in
' add mode deletes the loaded row. Every database method catches its own exceptions and reports
' them as an event or a message box, depending on the current user's interface type.
Imports System.ComponentModel
Namespace Setting.ActiveXControls.EditForms
Public Class Add_Stredisko

#Region "Promenne"
    ''' <summary>
    ''' Key of the edited row, concatenated into every query. When no row has this ID, Nacist fills
    ''' nothing, but the warehouse list still loads unchecked.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Read only in add mode, where it preselects the unit combo instead of the stored
    ''' ID_Provozovna.
    ''' </summary>
    Private iIDProvozovna As Integer = -1
    ''' <summary>
    ''' Decides two things: which unit ID Nacist preselects, and whether closing without OK deletes
    ''' the row.
    ''' </summary>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Stays False until the constructor has loaded and laid out the form, so option-change
    ''' handlers fired during loading do not reload the report list.
    ''' </summary>
    Private iLoaded As Boolean = False
    ''' <summary>
    ''' The stored Print_IDReport, used by ReloadReports as the preselected report. Changing the
    ''' combo does not update it.
    ''' </summary>
    Private IDLastExpeditionReport As Integer = -1

#End Region

    ''' <summary>
    ''' The order matters. Nacist fills the controls first, SetButtonLayout then enables controls to
    ''' match the loaded check states, and only then is iLoaded set. Nacist catches its own errors,
    ''' so the form is still built when loading fails.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal IDProvozovna As Integer, ByVal AddNewMode As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.iID = ID
        Me.iIDProvozovna = IDProvozovna
        Me.AddNewMode = AddNewMode

        Call Me.Nacist()
        SetButtonLayout()
        Me.iLoaded = True
    End Sub

    ''' <summary>
    ''' Reads the row and copies each column into its control, then fills the warehouse list. Null
    ''' columns become empty text or zero through the &amp; "" and Val pattern. Any exception skips
    ''' the rest of the method, including NacistSklady.
    ''' </summary>
    Public Sub Nacist()
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Try
            cmd.CommandText = "SELECT * from PROVOZOVNY_CIS_Strediska WHERE ID=" & Me.iID
            cmd.Connection = NETCore.Database.Connection

            dr = cmd.ExecuteReader
            ' With no matching row, none of the controls or lookup combos below are filled.
            If dr.Read() Then

                ' In add mode the row is still read from the database; only the unit preselection
                ' comes from the constructor argument.
                If AddNewMode Then
                    Call Core.Provozovny.UI.SeznamProvozovnen(Me.CboProvozovna, iIDProvozovna)
                Else
                    Call Core.Provozovny.UI.SeznamProvozovnen(Me.CboProvozovna, Val(dr.Item("ID_Provozovna") & ""))
                End If

                Me.txtCislo.Text = Trim(dr.Item("Number") & "")
                Me.txtNazev.Text = Trim(dr.Item("Nazev") & "")
                Me.CtlUzivatel1.IDOsoba = Val(dr.Item("ID_Vedouci") & "")

                If Not IsDBNull(dr.Item("PrintOrder")) Then
                    ' Any nonzero PrintOrder checks the box. For example, a stored 2 gives
                    ' Checked, and NULL gives unchecked.
                    Me.chkPrintOrder.Checked = IIf(CInt(dr.Item("PrintOrder")) = 0, False, True)
                Else
                    Me.chkPrintOrder.Checked = False
                End If
                ' TypExpedice 0 selects optExpedice and any other value selects optPredexpedice. A
                ' NULL turns into "" and then Val 0, so it also selects optExpedice. Ulozit writes
                ' 0 or 1 back in the same sense.
                If Val(dr.Item("TypExpedice") & "") = 0 Then
                    Me.optExpedice.Checked = True
                Else
                    Me.optPredexpedice.Checked = True
                End If
                'print vs
                If Not IsDBNull(dr.Item("PrintVS")) Then
                    ' The raw column value is assigned to Checked, so it relies on implicit
                    ' conversion to Boolean.
                    Me.chkPrintOverVP.Checked = dr.Item("PrintVS")
                Else
                    Me.chkPrintOverVP.Checked = False
                End If
                Me.txtVSName.Text = Trim(dr.Item("Print_VSName") & "")
                ' Must be set before ReloadReports below, which uses it to preselect the report.
                Me.IDLastExpeditionReport = Val(dr.Item("Print_IDReport") & "")

                Call Core.Printing.UI.GetList_Printers(Me.cboTiskarna, Trim(dr.Item("Print_PrinterName") & ""), Core.Enums.PrinterUseTCPServer.uDefault)

                ' Called explicitly because iLoaded is still False, so setting the option above
                ' did not trigger a reload. It runs after TypExpedice has chosen the option, which
                ' picks the report list.
                Call ReloadReports()

                ' Only exactly 1 checks this box, unlike PrintOrder above. A stored 2 leaves it
                ' unchecked here.
                Me.chkCentralniObjednavky.Checked = IIf(Val(dr.Item("CentralniObjednavky") & "") = 1, True, False)

                'centrala, sklad, sklad odkup
                Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboObjednavkyCentrala, Val(dr.Item("CentralniObjednavky_IDStredisko") & ""))
                Core.Sklad.UI.SeznamSkladu(cboSklad, Val(dr.Item("CentralniObjednavky_IDSklad") & ""))
                Core.Sklad.UI.SeznamSkladu(cboSkladReklamace, Val(dr.Item("IDSklad_Reklamace") & ""))
                Call Core.Sklad.UI.SeznamSkladu(Me.cboSkladVratky, Val(dr.Item("IDSklad_Vratky") & ""))
                Core.Sklad.UI.SeznamSkladu(cboSkladOdkup, Val(dr.Item("IDSklad_Odkup") & ""))
                Me.ChkJinaFirma.Checked = IIf(Val(dr.Item("ADR_JinaFirma") & "") = 1, True, False)
                Me.txtNazevFirmy.Text = Trim(dr.Item("ADR_Nazev") & "")
                Me.txtIC.Text = Trim(dr.Item("ADR_ICO") & "")
                Me.txtDIC.Text = Trim(dr.Item("ADR_DIC") & "")
                Me.txtBanka.Text = Trim(dr.Item("ADR_BankUcetBanka") & "")
                Me.txtBankUcet.Text = Trim(dr.Item("ADR_BankUcet") & "")
                Me.TxtUlice.Text = Trim(dr.Item("ADR_Ulice") & "")
                Me.TxtMesto.Text = Trim(dr.Item("ADR_Mesto") & "")
                Me.TxtPsc.Text = Trim(dr.Item("ADR_PSC") & "")
                Me.TxtOkres.Text = Trim(dr.Item("ADR_Okres") & "")
                Me.TxtKraj.Text = Trim(dr.Item("ADR_Kraj") & "")
                'Nacist seznam statu.

                Call MdCore.df.CISELNIK_GetCiselnik(5, Me.CboStat, 1, Val(dr.Item("ADR_IDStat") & ""), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)

                ' Remembers the loaded state's ID. If the list has no selected item, this line
                ' throws and the rest of the load is skipped.
                Me.CboStat.Tag = Me.CboStat.SelectedItem.DataValue

                Me.txtTelefon.Text = Trim(dr.Item("ADR_Telefon") & "")
                Me.txtFax.Text = Trim(dr.Item("ADR_Fax") & "")
                Me.txtMobil.Text = Trim(dr.Item("ADR_Mobil") & "")
                Me.txtEmail.Text = Trim(dr.Item("ADR_Email") & "")
                Me.txtWww.Text = Trim(dr.Item("ADR_Www") & "")
            End If

            ' Runs even when no row matched, so a new or missing record still shows every
            ' warehouse, all unchecked.
            NacistSklady()
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(dr, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Refills cboTiskopis with the documents for the chosen type, 90 for optExpedice and 601
    ''' otherwise, each time preselecting IDLastExpeditionReport.
    ''' </summary>
    Private Sub ReloadReports()
        If optExpedice.Checked = True Then
            Call Core.Printing.UI.GetList_AvailableDocs(90, Me.cboTiskopis, Me.IDLastExpeditionReport, False)
        Else
            Call Core.Printing.UI.GetList_AvailableDocs(601, Me.cboTiskopis, Me.IDLastExpeditionReport, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes every control back in one UPDATE. Flags are stored as 1/0, and each combo must have a
    ''' selected item or the command is never built. On failure the existing catch keeps the dialog
    ''' open, and the Closing handler sees that through DialogResult.
    ''' </summary>
    Private Sub Ulozit()
        Dim cmd As New SqlClient.SqlCommand

        Try
            ' Numeric IDs and flags are concatenated into the text, while the text fields go
            ' through parameters. ADR_Stat stores the state's display text and ADR_IDStat stores
            ' its ID. Print_VSName is passed through NETCore.Database.CorrectSQLString inside
            ' quotes.
            cmd.CommandText = "UPDATE     PROVOZOVNY_CIS_Strediska SET            ID_Provozovna=" & Me.CboProvozovna.SelectedItem.DataValue & ", " _
                                    & "                   Number=@Number, " _
                                    & "                   Nazev=@Nazev, " _
                                    & "                   ID_Vedouci=" & Me.CtlUzivatel1.IDOsoba & ", " _
                                    & "                   PrintOrder=" & IIf(Me.chkPrintOrder.Checked = True, 1, 0) & ", " _
                                    & "                   TypExpedice=" & IIf(Me.optExpedice.Checked = True, 0, 1) & ", " _
                                    & "                   Print_IDReport=" & Me.cboTiskopis.SelectedItem.DataValue & ", " _
                                    & "                   Print_PrinterName=@PrinterName , " _
                                    & "                   ADR_JinaFirma=" & IIf(Me.ChkJinaFirma.Checked = True, 1, 0) & ", " _
                                    & "                   CentralniObjednavky=" & IIf(Me.chkCentralniObjednavky.Checked = True, 1, 0) & ", " _
                                    & "                   CentralniObjednavky_IDStredisko=" & Me.cboObjednavkyCentrala.SelectedItem.DataValue & ", " _
                                    & "                   CentralniObjednavky_IDSklad=" & Me.cboSklad.SelectedItem.DataValue & ", " _
                                    & "                   IDSklad_Reklamace=" & Me.cboSkladReklamace.SelectedItem.DataValue & ", " _
                                    & "                   IDSklad_Vratky=" & Me.cboSkladVratky.SelectedItem.DataValue & ", " _
                                    & "                   IDSklad_Odkup=" & Me.cboSkladOdkup.SelectedItem.DataValue & ", " _
                                    & "                   ADR_Nazev=@ADR_Nazev, " _
                                    & "                   ADR_ICO=@ADR_ICO, " _
                                    & "                   ADR_DIC=@ADR_DIC, " _
                                    & "                   ADR_BankUcetBanka=@ADR_BankUcetBanka, " _
                                    & "                   ADR_BankUcet=@ADR_BankUcet, " _
                                    & "                   ADR_Ulice=@ADR_Ulice, " _
                                    & "                   ADR_Mesto=@ADR_Mesto, " _
                                    & "                   ADR_PSC=@ADR_PSC, " _
                                    & "                   ADR_Okres=@ADR_Okres, " _
                                    & "                   ADR_Kraj=@ADR_Kraj, " _
                                    & "                   ADR_Stat=@ADR_Stat, " _
                                    & "                   ADR_IDStat=" & Me.CboStat.SelectedItem.DataValue & ", " _
                                    & "                   ADR_Telefon=@ADR_Telefon, " _
                                    & "                   ADR_Fax=@ADR_Fax, " _
                                    & "                   ADR_Mobil=@ADR_Mobil, " _
                                    & "                   ADR_Email=@ADR_Email, " _
                                    & "                   ADR_Www=@ADR_Www, " _
                                    & "                   PrintVS=" & IIf(Me.chkPrintOverVP.Checked = True, 1, 0) & ", " _
                                    & "                   Print_VSName='" & NETCore.Database.CorrectSQLString(Me.txtVSName.Text) & "' " _
                                    & "WHERE      ID=" & Me.iID
            ' Each parameter name must match a placeholder in the UPDATE text above, or the
            ' command fails on execution.
            cmd.Parameters.AddWithValue("@Number", Me.txtCislo.Text)
            cmd.Parameters.AddWithValue("@Nazev", Me.txtNazev.Text)
            ' The printer is stored by its display text, which Nacist passes back to
            ' GetList_Printers as the preselection.
            cmd.Parameters.AddWithValue("@PrinterName", Me.cboTiskarna.SelectedItem.DisplayText)
            cmd.Parameters.AddWithValue("@ADR_Nazev", Me.txtNazevFirmy.Text)
            cmd.Parameters.AddWithValue("@ADR_ICO", Me.txtIC.Text)
            cmd.Parameters.AddWithValue("@ADR_DIC", Me.txtDIC.Text)
            cmd.Parameters.AddWithValue("@ADR_BankUcetBanka", Me.txtBanka.Text)
            cmd.Parameters.AddWithValue("@ADR_BankUcet", Me.txtBankUcet.Text)
            cmd.Parameters.AddWithValue("@ADR_Ulice", Me.TxtUlice.Text)
            cmd.Parameters.AddWithValue("@ADR_Mesto", Me.TxtMesto.Text)
            cmd.Parameters.AddWithValue("@ADR_PSC", Me.TxtPsc.Text)
            cmd.Parameters.AddWithValue("@ADR_Okres", Me.TxtOkres.Text)
            cmd.Parameters.AddWithValue("@ADR_Kraj", Me.TxtKraj.Text)
            cmd.Parameters.AddWithValue("@ADR_Stat", Me.CboStat.SelectedItem.DisplayText)
            cmd.Parameters.AddWithValue("@ADR_Telefon", Me.txtTelefon.Text)
            cmd.Parameters.AddWithValue("@ADR_Fax", Me.txtFax.Text)
            cmd.Parameters.AddWithValue("@ADR_Mobil", Me.txtMobil.Text)
            cmd.Parameters.AddWithValue("@ADR_Email", Me.txtEmail.Text)
            cmd.Parameters.AddWithValue("@ADR_Www", Me.txtWww.Text)

            Call ReloadReports()

            cmd.Connection = NETCore.Database.Connection
            ' The number of affected rows is not checked, so an iID with no row finishes without
            ' error.
            cmd.ExecuteNonQuery()

            ' The warehouse links are saved only after the main update succeeds.
            UlozitSklady()

        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Keeps the dialog open so the record is not left unsaved.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Lists every warehouse, joined with this record's link rows. Pristup is 1 when a link exists,
    ''' so linked warehouses start checked. Each label has the form "(Number) - Name". Items are
    ''' appended to LstSklady without clearing it first.
    ''' </summary>
    Private Sub NacistSklady()
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Try
            cmd.CommandText = "SELECT     PROVOZOVNY_CIS_Sklady.ID," _
                                       & "            '(' + PROVOZOVNY_CIS_Sklady.Number + ') - ' + PROVOZOVNY_CIS_Sklady.Name as Sklad," _
                                        & "            CASE WHEN PROVOZOVNY_Strediska_Sklady.ID is null then 0 ELSE 1 end as Pristup" _
                                        & " FROM       PROVOZOVNY_CIS_Sklady" _
                                        & "            LEFT JOIN" _
                                        & "            (SELECT * from PROVOZOVNY_Strediska_Sklady where ID_Stredisko=" & Me.iID & ") PROVOZOVNY_Strediska_Sklady ON PROVOZOVNY_Strediska_Sklady.ID_Sklad=PROVOZOVNY_CIS_Sklady.ID" _
                                        & "        "

            cmd.Connection = NETCore.Database.Connection
            dr = cmd.ExecuteReader()
            While dr.Read
                Dim lst As New Infragistics.Win.UltraWinListView.UltraListViewItem

                lst.Value = dr.Item("Sklad")
                ' The warehouse ID is kept as the item key, and UlozitSklady reads it back with
                ' Val.
                lst.Key = dr.Item("ID")
                If Val(dr.Item("Pristup") & "") = 1 Then
                    lst.CheckState = CheckState.Checked
                Else
                    lst.CheckState = CheckState.Unchecked
                End If
                Me.LstSklady.Items.Add(lst)
            End While

        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(dr, cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the links as a whole: it deletes every link for iID, then inserts one row per
    ''' checked item. With nothing checked, only the delete runs. Exceptions are reported here and
    ''' not passed to Ulozit.
    ''' </summary>
    Private Sub UlozitSklady()
        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.Connection = NETCore.Database.Connection
            cmd.CommandText = "DELETE PROVOZOVNY_Strediska_Sklady where ID_Stredisko = " & iID
            cmd.ExecuteNonQuery()

            For i = 0 To Me.LstSklady.CheckedItems.Count - 1
                ' The new ID is the current maximum plus one, recomputed on every insert. For
                ' example, with a highest remaining ID of 40 and warehouses 3 and 7 checked, it
                ' inserts (41, iID, 3) and then (42, iID, 7).
                cmd.CommandText = "INSERT INTO PROVOZOVNY_Strediska_Sklady (ID, ID_Stredisko, ID_Sklad) SELECT (SELECT isnull(Max(ID),0) + 1 FROM PROVOZOVNY_Strediska_Sklady)," & Me.iID & ", " & Val(Me.LstSklady.CheckedItems.Item(i).Key) & " "
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Checks in a fixed order and stops at the first failure: a unit with DataValue -1, then an
    ''' empty number, then an empty name. Because Trim runs first, whitespace-only text counts as
    ''' empty.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If CboProvozovna.SelectedItem.DataValue = -1 Then
            MsgBox("Provozovna je povinná.", CboProvozovna.Focus)
            Return False
        End If
        If Len(Trim(Me.txtCislo.Text)) = 0 Then
            MsgBox("Číslo střediska je povinné.", Me.txtCislo.Focus)
            Return False
        End If
        If Len(Trim(Me.txtNazev.Text)) = 0 Then
            MsgBox("Název střediska je povinný.", Me.txtNazev.Focus)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' On a modal form, setting DialogResult closes it by itself; a modeless form needs the
    ''' explicit Close. Either way, saving happens in the Closing handler.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Central decision point on close. With OK, invalid input or a failed save resets or keeps a
    ''' non-OK result and cancels the close, so the dialog stays open. Any other result, including
    ''' Cancel, deletes the row when in add mode.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                    ' Ulozit sets DialogResult to None when its UPDATE fails, which is what this
                    ' test detects.
                    If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then e.Cancel = True
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' Reached for every non-OK result, so closing an add-mode dialog through the title
                ' bar also removes the row.
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    ''' <summary>
    ''' Deletes only the PROVOZOVNY_CIS_Strediska row. Link rows in PROVOZOVNY_Strediska_Sklady are
    ''' left untouched.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.CommandText = "DELETE FROM PROVOZOVNY_CIS_Strediska WHERE ID=" & iID
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the current unit selection, opens the unit settings section, then refills the combo so
    ''' that new or renamed units appear with the same unit still selected.
    ''' </summary>
    Private Sub BtnSetProvozovny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetProvozovny.Click
        Dim Original As Integer = Me.CboProvozovna.SelectedItem.DataValue
        UI.ShowSetting(Core.Setting.Enums.SectionList.PS_Provozovna, True)
        Core.Provozovny.UI.SeznamProvozovnen(Me.CboProvozovna, Original)
    End Sub

    Private Sub FrmClenKomise_Fill_Panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FrmClenKomise_Fill_Panel.Paint

    End Sub

    Private Sub chkPrintOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintOrder.CheckedChanged
        SetButtonLayout()
    End Sub

    ''' <summary>
    ''' Print controls are enabled only when chkPrintOrder is checked. Within that, chkPrintOverVP
    ''' switches between txtVSName and cboTiskarna, so exactly one of the two is enabled. The
    ''' central-order combos follow chkCentralniObjednavky.
    ''' </summary>
    Private Sub SetButtonLayout()
        If Me.chkPrintOrder.Checked = True Then
            Me.optExpedice.Enabled = True
            Me.optPredexpedice.Enabled = True
            Me.cboTiskarna.Enabled = True
            Me.cboTiskopis.Enabled = True
            Me.chkPrintOverVP.Enabled = True

            ' print vs 
            If Me.chkPrintOverVP.Checked = False Then
                Me.txtVSName.Enabled = False
                Me.cboTiskarna.Enabled = True
            Else
                Me.txtVSName.Enabled = True
                Me.cboTiskarna.Enabled = False
            End If
        Else
            Me.optExpedice.Enabled = False
            Me.optPredexpedice.Enabled = False
            Me.cboTiskarna.Enabled = False
            Me.cboTiskopis.Enabled = False
            Me.chkPrintOverVP.Enabled = False
            Me.txtVSName.Enabled = False
        End If

        'centrala
        If Me.chkCentralniObjednavky.Checked = True Then
            Me.cboObjednavkyCentrala.Enabled = True
            Me.cboSklad.Enabled = True
        Else
            Me.cboObjednavkyCentrala.Enabled = False
            Me.cboSklad.Enabled = False
        End If
    End Sub

    Private Sub optExpedice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExpedice.CheckedChanged
        ' Skips the reload during construction, when Nacist sets the options and then calls
        ' ReloadReports itself.
        If Not Me.iLoaded Then Exit Sub
        Call ReloadReports()
    End Sub

    Private Sub optPredexpedice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPredexpedice.CheckedChanged
        If Not Me.iLoaded Then Exit Sub
        Call ReloadReports()
    End Sub

    Private Sub chkCentralniObjednavky_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCentralniObjednavky.CheckedChanged
        SetButtonLayout()
    End Sub

    Private Sub chkPrintOverVP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintOverVP.CheckedChanged
        SetButtonLayout()
    End Sub
End Class
End Namespace
