''' <summary>
''' Edits one row of DOPRAVA_CIS_SeznamDoprav, chosen by the constructor's ID, along with that ID's
''' print-document settings in Doprava.Setting.DefaultInstance. The constructor loads the row into
''' the controls, then the print settings, then sets which controls are enabled and draws the
''' barcode preview. Closing with OK runs ValidateForm, then Ulozit, and writes the print settings
''' only when bUlozeno shows the UPDATE succeeded; a failed step cancels the close. Any other close
''' in AddNewMode deletes the row, so the row must already exist before the dialog opens. Every
''' barcode field change redraws the preview through Nahled.
''' </summary>
Public Class Add_Doprava_Polozka
    ''' <summary>
    ''' Key of the edited row, used in every SQL statement and as the key for each print setting.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Written to SkupinaID on save but never read back by Nacist.
    ''' </summary>
    Private iIDDoprava As Integer = -1
    ''' <summary>
    ''' When True, closing without OK deletes the row through DeleteOnCancelNew.
    ''' </summary>
    Private AddNewMode As Boolean = False
    ''' <summary>
    ''' Reset at the start of Ulozit and set only after the UPDATE returns, so the closing handler
    ''' can tell whether saving worked.
    ''' </summary>
    Private bUlozeno As Boolean = False
    Sub New(ByVal ID As Integer, IDDoprava As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The fields must be assigned before Nacist and NacistTiskopisy run, because both read
        ' iID.
        Me.AddNewMode = AddNewMode
        Me.iID = ID
        Me.iIDDoprava = IDDoprava
        'Add any initialization after the InitializeComponent() call.
        Nacist()
        NacistTiskopisy()
        ' Loading chk_UseCR in Nacist already raises SetTlacitka, but NacistTiskopisy sets the
        ' print checkboxes afterwards, so this call brings every enabled state into line with the
        ' loaded values.
        SetTlacitka()
        Nahled()

        Me.CreateControl()
        Application.DoEvents()


    End Sub
    Public Sub NacistTiskopisy()
        ' Setting these checkboxes raises their CheckedChanged handlers, which call SetTlacitka.
        chkAdresniStitek.Checked = Doprava.Setting.DefaultInstance.TisknoutStitek(iID)
        chkPostovniPoukazka.Checked = Doprava.Setting.DefaultInstance.TisknoutSlozenku(iID)

        ' Each call fills one combo with the documents of one type and preselects the ID stored
        ' for this row.
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.DL, cboNakladovyList, Doprava.Setting.DefaultInstance.IDTiskopis(iID), True)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Slozenka, cboPostovniPoukazka, Doprava.Setting.DefaultInstance.IDTiskopisSlozenka(iID), True)
        Printing.UI.GetList_AvailableDocs(Printing.TypTiskopisu.Stitek, cboAdresniStitek, Doprava.Setting.DefaultInstance.IDTiskopisStitek(iID), True)
    End Sub
    Private Sub Nacist()
        Dim Comm As New SqlClient.SqlCommand
        Dim Data As SqlClient.SqlDataReader
        Try
            ' If no row matches, Read returns False and the controls keep their designer defaults.
            Comm.CommandText = "SELECT * from DOPRAVA_CIS_SeznamDoprav WHERE ID=" & CStr(iID)
            Comm.Connection = Core.NETCore.Database.Connection
            Data = Comm.ExecuteReader

            If Data.Read Then
                ' Appending "" turns a DBNull column into an empty string before CStr, Val or Trim
                ' see it, so null columns load as blank text or 0.
                Me.TxtNazev.Text = Trim(CStr(Data.Item("NazevDopravy") & ""))
                Me.TxtPoznamka.Text = Trim(CStr(Data.Item("Popis") & ""))


                ' Fills the driver combo and preselects Rozvoz_IDRidic; a null ID becomes Val("")
                ' = 0.
                Uzivatele.UI.GetList(Me.cboRidic, CInt(Val(Data.Item("Rozvoz_IDRidic") & "")), Uzivatele.Enums.Typ.Uzivatel, False, False, True)
                chkRozvoz.Checked = CBool(IIf(Val(Data.Item("Rozvoz") & "") = 1, True, False))

                ' A stored 0 shows as an empty box, and Ulozit turns an empty box back into 0 with
                ' Val, so 0 and blank round-trip to the same value.
                If Val(Data.Item("s_CarKod_Vyuzito") & "") = 0 Then
                    txtPocatek.Text = ""
                Else
                    txtPocatek.Text = Trim(CStr(Data.Item("s_CarKod_Vyuzito") & ""))
                End If
                If Val(Data.Item("s_CarKod_Konec") & "") = 0 Then
                    txtKonec.Text = ""
                Else
                    ' Setting txtKonec raises txtKonec_TextChanged, which sets nmPocet to the
                    ' length of this text.
                    txtKonec.Text = Trim(CStr(Data.Item("s_CarKod_Konec") & ""))
                End If

                If Val(Data.Item("s_CarKod_Upozornit") & "") = 0 Then
                    txtPocetKonec.Text = ""
                Else
                    txtPocetKonec.Text = Trim(CStr(Data.Item("s_CarKod_Upozornit") & ""))
                End If

                txtPrefix.Text = Trim(CStr(Data.Item("s_CarKod_ZnakyPred") & ""))
                txtSufix.Text = Trim(CStr(Data.Item("s_CarKod_ZnakyZa") & ""))

                ' nmPocet_ValueChanged raises any value below Len(txtKonec.Text) back up. For
                ' example, with PocetMist 3 and Konec "10000", the value ends at 5.
                nmPocet.Value = CDec(Val(Data.Item("s_CarKod_PocetMist") & ""))
                txtAdresa.Text = Trim(CStr(Data.Item("Sledovani_Adresa") & ""))


                txtRTSvozTrasa.Text = Trim(CStr(Data.Item("RT_Trasa_Svoz") & ""))
                txtRTSvozDepo.Text = Trim(CStr(Data.Item("RT_Depo_Svoz") & ""))
                txtRTSvozDepoKodZeme.Text = Trim(CStr(Data.Item("RT_Kod_Zeme_Start") & ""))

                txtCP_DruhZasilky.Text = Trim(CStr(Data.Item("CP_DruhZasilky") & ""))
                txtCP_SbernaPosta.Text = Trim(CStr(Data.Item("CP_SbernaPosta") & ""))
                txtCP_Podavatel.Text = Trim(CStr(Data.Item("CP_Podavatel") & ""))
                txtCP_DruhCarovehoKodu.Text = Trim(CStr(Data.Item("CP_DruhCarKodu") & ""))

                txtCP_KodySluzebPrevodem.Text = Trim(CStr(Data.Item("CP_KodSluzebPrevodem") & ""))
                txtCP_KodySluzebDobirka.Text = Trim(CStr(Data.Item("CP_KodSluzebDobirka") & ""))
                txtCP_KodAviza.Text = Trim(CStr(Data.Item("CP_KodAviza") & ""))

                ' A null amount loads as 0; any other value is passed through cSysnum as text.
                If IsDBNull(Data.Item("CP_CenaPrevodem")) = True Then
                    nmCP_CastkaVyplatneho_Prevodem.Value = 0
                Else
                    nmCP_CastkaVyplatneho_Prevodem.Value = NETCore.Database.cSysnum(CStr(Data.Item("CP_CenaPrevodem") & ""))
                End If
                If IsDBNull(Data.Item("CP_CenaDobirka")) = True Then
                    nmCP_CastkaVyplatneho_Dobirka.Value = 0
                Else
                    nmCP_CastkaVyplatneho_Dobirka.Value = NETCore.Database.cSysnum(CStr(Data.Item("CP_CenaDobirka") & ""))
                End If
                If IsDBNull(Data.Item("CP_UdanaCena")) = True Then
                    nmCP_UdanaCena.Value = 0
                Else
                    nmCP_UdanaCena.Value = NETCore.Database.cSysnum(CStr(Data.Item("CP_UdanaCena") & ""))
                End If

                ' Sledovani = 1 enables the tracking address box, the same rule that
                ' chkOnline_CheckedChanged applies later.
                If Val(Data.Item("Sledovani") & "") = 1 Then
                    chkOnline.Checked = True
                    txtAdresa.Enabled = True
                Else
                    chkOnline.Checked = False
                    txtAdresa.Enabled = False
                End If

                ' Changing chk_UseCR raises chk_UseCR_CheckedChanged, which reruns SetTlacitka.
                If Val(Data.Item("UseBarCode") & "") = 1 Then
                    chk_UseCR.Checked = True
                Else
                    chk_UseCR.Checked = False
                End If

            End If

        Catch ex As Exception
            ' The error is logged as an event or shown in a message box, depending on the user's
            ' interface type. It is not rethrown, so the constructor goes on with whatever
            ' controls were filled before the failure.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs whether or not the read succeeded.
            NETCore.Database.Close(Data, Comm)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the preview as prefix, then zeros padding the start number to nmPocet digits, then
    ''' the start number, then the suffix. For example, prefix "AB", start "42", nmPocet 6 and
    ''' suffix "X" give k = 4 and "AB000042X". If the start number is longer than nmPocet, k is
    ''' negative, the loop runs zero times and nothing is padded.
    ''' </summary>
    Private Sub Nahled()
        If chk_UseCR.Checked = False Then
            Dim Prefix As String = ""
            Dim j, k As Integer
            j = 0
            Prefix = txtPrefix.Text
            j = 1
            ' The Decimal minus Integer result is converted implicitly to Integer here.
            k = nmPocet.Value - Len(Trim(txtPocatek.Text))
            For j = 1 To k
                Prefix &= "0"
            Next j

            Prefix &= Trim(txtPocatek.Text)
            Prefix &= txtSufix.Text
            lblNahled.Text = Prefix.ToString
        Else
            ' When chk_UseCR is checked, the counter fields do not apply, so a placeholder is
            ' shown instead.
            lblNahled.Text = "-----"
        End If
    End Sub
    ''' <summary>
    ''' Each print combo is enabled only while its checkbox is checked; cboNakladovyList is never
    ''' disabled here. The counter fields are disabled while chk_UseCR is checked. Both branches
    ''' call Nahled, so the preview switches between the placeholder and the built string.
    ''' </summary>
    Public Sub SetTlacitka()
        Select Case chkPostovniPoukazka.Checked
            Case True
                cboPostovniPoukazka.Enabled = True
            Case False
                cboPostovniPoukazka.Enabled = False
        End Select
        Select Case chkAdresniStitek.Checked
            Case True
                cboAdresniStitek.Enabled = True
            Case False
                cboAdresniStitek.Enabled = False
        End Select
        Select Case chk_UseCR.Checked
            Case True
                txtPocatek.Enabled = False
                txtKonec.Enabled = False
                txtPrefix.Enabled = False
                txtSufix.Enabled = False
                nmPocet.Enabled = False
                txtPocetKonec.Enabled = False
                Nahled()
            Case False
                txtPocatek.Enabled = True
                txtKonec.Enabled = True
                txtPrefix.Enabled = True
                txtSufix.Enabled = True
                nmPocet.Enabled = True
                txtPocetKonec.Enabled = True
                Nahled()
        End Select

    End Sub
    ''' <summary>
    ''' Text fields go in as parameters, while flags, numbers and IDs are written straight into the
    ''' SQL text. Val turns blank counter boxes into 0, which matches how Nacist displays 0.
    ''' </summary>
    Private Sub Ulozit()
        Dim Comm As New SqlClient.SqlCommand
        bUlozeno = False
        Try
            Comm.CommandText = "UPDATE         DOPRAVA_CIS_SeznamDoprav SET " & _
                               "                NazevDopravy=@NazevDopravy, " & _
                               "                       Popis=@Popis, " & _
                               "                       SkupinaID=" & CStr(iIDDoprava) & ", " & _
                               "                       Rozvoz=" & (IIf(chkRozvoz.Checked = True, 1, 0)) & ", " & _
                               "                       Rozvoz_IDRidic=" & Me.cboRidic.SelectedItem.DataValue & ", " & _
                               "                       s_CarKod_Vyuzito=" & Val(Me.txtPocatek.Text & "") & ", " & _
                               "                       s_CarKod_Konec=" & Val(Me.txtKonec.Text & "") & ", " & _
                               "                       s_CarKod_ZnakyPred=@ZnakyPred, " & _
                               "                       s_CarKod_ZnakyZa=@ZnakyZa, " & _
                               "                       s_CarKod_Upozornit=" & Val(Me.txtPocetKonec.Text & "") & ", " & _
                               "                       s_CarKod_PocetMist=" & Val(CStr(nmPocet.Value) & "") & ", " & _
                               "                       Sledovani_Adresa=@SledovaniAdresa, " & _
                               "                       CP_DruhZasilky=@CP_DruhZasilky, " & _
                               "                       CP_SbernaPosta=@CP_SbernaPosta, " & _
                               "                       CP_Podavatel=@CP_Podavatel, " & _
                               "                       CP_DruhCarKodu=@CP_DruhCarKodu, " & _
                               "                       RT_Trasa_Svoz=@RT_Trasa_Svoz, " & _
                               "                       RT_Depo_Svoz=@RT_Depo_Svoz, " & _
                               "                       RT_Kod_Zeme_Start=@RT_Kod_Zeme_Start, " & _
                               "                       CP_KodSluzebPrevodem=@CP_KodSluzebPrevodem, " & _
                               "                       CP_KodSluzebDobirka=@CP_KodSluzebDobirka, " & _
                               "                       CP_KodAviza=@CP_KodAviza, " & _
                               "                       CP_CenaPrevodem=" & NETCore.Database.cSQLnum(nmCP_CastkaVyplatneho_Prevodem.Value) & ", " & _
                               "                       CP_CenaDobirka=" & NETCore.Database.cSQLnum(nmCP_CastkaVyplatneho_Dobirka.Value) & ", " & _
                               "                       CP_UdanaCena=" & NETCore.Database.cSQLnum(nmCP_UdanaCena.Value) & ", " & _
                               "                       Sledovani=" & (IIf(chkOnline.Checked = True, 1, 0)) & ", " & _
                               "                       UseBarCode=" & (IIf(chk_UseCR.Checked = True, 1, 0)) & " " & _
                               "WHERE          ID=" & CStr(iID)
            Comm.Parameters.AddWithValue("@NazevDopravy", Me.TxtNazev.Text)
            Comm.Parameters.AddWithValue("@Popis", Me.TxtPoznamka.Text)
            Comm.Parameters.AddWithValue("@ZnakyPred", txtPrefix.Text)
            Comm.Parameters.AddWithValue("@ZnakyZa", txtSufix.Text)
            Comm.Parameters.AddWithValue("@SledovaniAdresa", txtAdresa.Text)
            Comm.Parameters.AddWithValue("@CP_DruhZasilky", Trim(txtCP_DruhZasilky.Text))
            Comm.Parameters.AddWithValue("@CP_SbernaPosta", Trim(txtCP_SbernaPosta.Text))
            Comm.Parameters.AddWithValue("@CP_Podavatel", Trim(txtCP_Podavatel.Text))
            Comm.Parameters.AddWithValue("@CP_DruhCarKodu", Trim(txtCP_DruhCarovehoKodu.Text))
            Comm.Parameters.AddWithValue("@RT_Trasa_Svoz", Trim(txtRTSvozTrasa.Text & ""))
            Comm.Parameters.AddWithValue("@RT_Depo_Svoz", Trim(txtRTSvozDepo.Text & ""))
            Comm.Parameters.AddWithValue("@RT_Kod_Zeme_Start", Trim(txtRTSvozDepoKodZeme.Text & ""))
            Comm.Parameters.AddWithValue("@CP_KodSluzebPrevodem", Trim(txtCP_KodySluzebPrevodem.Text & ""))
            Comm.Parameters.AddWithValue("@CP_KodSluzebDobirka", Trim(txtCP_KodySluzebDobirka.Text & ""))
            Comm.Parameters.AddWithValue("@CP_KodAviza", Trim(txtCP_KodAviza.Text & ""))
            ' The connection only needs to be set before ExecuteNonQuery, so setting it after the
            ' parameters is fine.
            Comm.Connection = Core.NETCore.Database.Connection
            Comm.ExecuteNonQuery()
            ' Reached only if ExecuteNonQuery did not throw; the closing handler relies on this
            ' flag.
            bUlozeno = True




        Catch ex As Exception
            ' Errors are reported here and not rethrown. The closing handler then keeps the dialog
            ' open and does not save the print settings.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(Comm)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the five per-ID print settings. The closing handler calls it only after a successful
    ''' UPDATE. The selected document IDs are saved even when a combo is disabled because its
    ''' checkbox is off.
    ''' </summary>
    Private Sub UlozitTiskopisy()
        Doprava.Setting.DefaultInstance.TisknoutStitek(iID) = chkAdresniStitek.Checked
        Doprava.Setting.DefaultInstance.TisknoutSlozenku(iID) = chkPostovniPoukazka.Checked


        Doprava.Setting.DefaultInstance.IDTiskopis(iID) = CInt(cboNakladovyList.SelectedItem.DataValue)
        Doprava.Setting.DefaultInstance.IDTiskopisSlozenka(iID) = CInt(cboPostovniPoukazka.SelectedItem.DataValue)
        Doprava.Setting.DefaultInstance.IDTiskopisStitek(iID) = CInt(cboAdresniStitek.SelectedItem.DataValue)

    End Sub
    ''' <summary>
    ''' The name is always required. With chk_UseCR checked, the counter fields are not checked at
    ''' all. Otherwise the start, end and warning counts must parse as integers, the start must be
    ''' below the end, and the end text must be at least nmPocet characters long.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Trim(Me.TxtNazev.Text & "") = "" Then
            ' Focus() runs while the arguments are evaluated, so the name box has focus before the
            ' message appears.
            MsgBox(Translator.LocalizedStringByKey("<LS:1386#>"), , Me.TxtNazev.Focus())
            Return False
        End If

        Try
            If Me.chk_UseCR.Checked = True Then
                Return True
            End If
            Dim iZacatek, iPocet, iKonec, iPocetKonec As Integer
            iZacatek = CInt(txtPocatek.Text)
            iPocet = nmPocet.Value
            iKonec = CInt(txtKonec.Text)
            ' Any of these three CInt calls throws on blank or non-numeric text, which sends
            ' control to the Catch prompt.
            iPocetKonec = CInt(txtPocetKonec.Text)
            If iZacatek >= iKonec Then
                MsgBox(Translator.LocalizedStringByKey("<LS:1387#>"), MsgBoxStyle.Information)
                Return False
            End If
            ' nmPocet_ValueChanged keeps nmPocet at or above this length, so this check passes
            ' only when the two are equal. For example, Konec "99999" passes with 5 and fails with
            ' 6.
            If Len(txtKonec.Text) < nmPocet.Value Then
                MsgBox(Translator.LocalizedStringByKey("<LS:1388#>"))
                Return False
            End If


            Return True
        Catch
            ' Answering Yes accepts the form anyway, and Ulozit then stores the unparsable boxes
            ' through Val, so blank text becomes 0.
            If MsgBox(Translator.LocalizedStringByKey("<LS:1389#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Return True
            Else
                Return False
            End If

        End Try

    End Function
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Only sets the result and closes; validation and saving happen in the Closing handler.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' On OK it validates and saves. If either step fails, it resets DialogResult to None and
    ''' cancels, so the dialog stays open and a later non-OK close takes the other branch. Any
    ''' non-OK close, such as Storno or the window's close box, deletes a newly added row.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If ValidateForm() = True Then
                Ulozit()
                If bUlozeno = True Then
                    UlozitTiskopisy()
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Else
                Me.DialogResult = Windows.Forms.DialogResult.None
                e.Cancel = True
            End If
        Else
            ' neukládat
            If Me.AddNewMode = True Then
                DeleteOnCancelNew()
            End If

        End If

    End Sub
    Private Sub DeleteOnCancelNew()
        Dim rs As New ADODB.Recordset
        ' The delete runs through the ADODB connection rather than the SqlClient connection used
        ' by Nacist and Ulozit; opening a Recordset on a DELETE just executes it.
        rs.Open("DELETE FROM DOPRAVA_CIS_SeznamDoprav WHERE ID=" & CStr(iID), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs = Nothing
    End Sub
    Private Sub txtPocatek_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPocatek.TextChanged
        Nahled()
    End Sub
    Private Sub txtKonec_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKonec.TextChanged
        ' The digit count follows the length of the end number, so typing "1000" sets it to 4.
        ' This raises nmPocet_ValueChanged, which also redraws the preview.
        nmPocet.Value = Len(txtKonec.Text)
        Nahled()
    End Sub
    Private Sub txtPrefix_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefix.TextChanged
        Nahled()
    End Sub
    Private Sub txtSufix_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSufix.TextChanged
        Nahled()
    End Sub
    Private Sub nmPocet_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPocet.ValueChanged
        ' The digit count cannot go below the length of the end number. With Konec "12345", an
        ' attempt to set 3 snaps back to 5.
        If nmPocet.Value < Len(txtKonec.Text) Then
            nmPocet.Value = Len(txtKonec.Text)
        End If
        Nahled()
    End Sub
    Private Sub txtPocetKonec_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPocetKonec.TextChanged
        ' The warning count is not part of the preview; Nahled only redraws the same text.
        Nahled()
    End Sub
    Private Sub chkPostovniPoukazka_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPostovniPoukazka.CheckedChanged
        SetTlacitka()
    End Sub
    Private Sub chkAdresniStitek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdresniStitek.CheckedChanged
        SetTlacitka()
    End Sub
    Private Sub chkOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnline.CheckedChanged
        ' The tracking address can be edited only while the online tracking box is checked.
        If chkOnline.Checked = True Then
            txtAdresa.Enabled = True
        Else
            txtAdresa.Enabled = False
        End If

    End Sub
    Private Sub chk_UseCR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_UseCR.CheckedChanged
        ' Toggling between the counter fields and the placeholder preview goes through
        ' SetTlacitka.
        SetTlacitka()
    End Sub
End Class
