' Edits one existing row of GLOBAL_BankovniUcty, chosen by ID, in a dialog. The constructor stores
' the keys and the mode, loads the row into the controls through Nacist, and only then sets
' Loaded. Closing with OK checks the currency and then writes the controls back through Ulozit.
' Any other close in add-new mode deletes the row. The "main account" checkbox follows the
' valid/invalid option through SetTlacitka and PrevHlavniValue.
Option Explicit On


Namespace Setting.ActiveXControls.EditForms
Public Class Add_BankUcet
    ''' <summary>
    ''' When True, Nacist ignores the row's own centre and currency in favour of iIDStredisko and
    ''' the main trade currency, and any non-OK close deletes the row.
    ''' </summary>
    Dim AddNewMode As Boolean = False
    ''' <summary>
    ''' Key of the edited row, concatenated into every SQL statement of the form.
    ''' </summary>
    Dim iID As Integer = -1
    ''' <summary>
    ''' Written to ID_Provozovna on save, and limits which sibling accounts lose their main flag.
    ''' </summary>
    Dim iIDProvozovna As Integer = -1
    ''' <summary>
    ''' Used only in add-new mode, as the centre preselected in cboStredisko.
    ''' </summary>
    Dim iIDStredisko As Integer = -1


    Sub New(ByVal ID As Integer, ByVal IDProvozovna As Integer, ByVal IDStredisko As Integer, ByVal AddNewMode As Boolean)
        MyBase.New()
        InitializeComponent()
        Me.iID = ID
        Me.iIDProvozovna = IDProvozovna
        Me.iIDStredisko = IDStredisko
        Me.AddNewMode = AddNewMode
        ' Loaded is still False here, so selecting the stored bank during loading does not
        ' overwrite the bank address and code read from the row.
        Me.Nacist()
        Me.Loaded = True
    End Sub

    Dim Loaded As Boolean = False

    Private Sub Kontakt_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DialogResult = Windows.Forms.DialogResult.None
    End Sub

    Private Sub Nacist()
        Try
            Dim Ds As New ADODB.Recordset
            ' Read-only query, because Nacist only copies values into controls.
            Ds.Open("SELECT * from GLOBAL_BankovniUcty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If Ds.EOF = False Then
                If AddNewMode = True Then
                    Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboStredisko, Me.iIDStredisko)
                    Call MdCore.df.CISELNIK_GetCiselnik(19, Me.CboMena, 2, SettingForMenaKurz.HlavniObchodniMena, False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
                Else
                    ' Appending "" turns NULL into an empty string and Val gives 0, so a NULL
                    ' centre preselects item 0 instead of failing.
                    Core.NETCore.Strediska.UI.LoadList_Strediska(Me.cboStredisko, CInt(Val(Ds.Fields("ID_Stredisko").Value & "")))
                    Call MdCore.df.CISELNIK_GetCiselnik(19, Me.CboMena, 2, CInt(Val(Ds.Fields("ID_Mena").Value & "")), False, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
                End If
                Txt_Predcisli.Text = Trim(Ds.Fields("CisloUctu_Predcisli").Value & "")
                TxtUcet.Text = Trim(Ds.Fields("CisloUctu_Text").Value & "")
                CisloUctuSystem.Text = Trim(Ds.Fields("CisloUctu_System").Value & "")
                Call MdCore.df.CISELNIK_GetCiselnik(1, CboBanka, 1, CInt(Val(Ds.Fields("ID_Banka").Value & "")), True, " ", CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
                TxtKodBanky.Text = Trim(Ds.Fields("CisloUctu_KodBanky").Value & "")
                TxtIBAN.Text = Trim(Ds.Fields("IBAN").Value & "")
                TxtSwift.Text = Trim(Ds.Fields("Swift").Value & "")
                TxtBankaAdresa.Text = Trim(Ds.Fields("Banka_Text").Value & "")
                TxtPoznamka.Text = Trim(Ds.Fields("Popis").Value & "")
                ' PrevHlavniValue keeps the stored flag so that SetTlacitka can restore it when
                ' the account is switched back to valid.
                If Val(Ds.Fields("Je_Hlavni").Value & "") = 1 Then
                    chkHlavni.Checked = True
                    PrevHlavniValue = True
                Else
                    chkHlavni.Checked = False
                    PrevHlavniValue = False
                End If
                If Val(Ds.Fields("Je_Platny").Value & "") = 1 Then
                    optPlatnyUcet.Checked = True
                Else
                    optNeplatnyUcet.Checked = True
                End If
                ' If VolbaTisku matches neither print option, both radio buttons keep their
                ' designer state.
                If Val(Ds.Fields("VolbaTisku").Value & "") = Core.Setting.Enums.VolbyTiskuBankovnihoUctu.TisknoutUcet Then
                    optPrintUcet.Checked = True
                ElseIf Val(Ds.Fields("VolbaTisku").Value & "") = Core.Setting.Enums.VolbyTiskuBankovnihoUctu.TisknoutIBAN Then
                    optPrintIBAN.Checked = True
                End If
                nm_Castka.Value = Core.NETCore.Database.cSysnum(Ds.Fields("Stav_Castka").Value & "")
                DT_Pocatek.Value = Ds.Fields("Stav_Datum").Value
            End If

            Ds.Close()
            Ds = Nothing
            ' Runs after the flags are loaded, so an invalid account starts with the main checkbox
            ' unchecked and disabled.
            Call SetTlacitka()
        Catch
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub

    Sub Ulozit()
        Dim Ds As New ADODB.Recordset
        ' A main account is unique per branch, centre and currency: this UPDATE clears Je_Hlavni
        ' on every other row sharing those keys before this row is written.
        If chkHlavni.Checked = True Then
            Ds.Open("UPDATE GLOBAL_BankovniUcty" & _
                    "        SET Je_Hlavni=0 WHERE " & _
                    " ID_Provozovna=" & iIDProvozovna & " AND " & _
                    "       ID_Stredisko=" & Me.cboStredisko.SelectedItem.DataValue & " AND " & _
                    "       ID_Mena=" & Me.CboMena.SelectedItem.DataValue & " AND " & _
                    "       ID<>" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        Ds.Open("SELECT * from GLOBAL_BankovniUcty where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Ds.EOF = False Then
            Ds.Fields("ID_Provozovna").Value = iIDProvozovna
            Ds.Fields("ID_Stredisko").Value = Me.cboStredisko.SelectedItem.DataValue

            Ds.Fields("CisloUctu_Predcisli").Value = Me.Txt_Predcisli.Text
            Ds.Fields("CisloUctu_Text").Value = Me.TxtUcet.Text
            ' Val reads only leading digits, so a text of "123-45" stores 123 in the numeric
            ' column while the full text goes to CisloUctu_Text.
            Ds.Fields("CisloUctu").Value = Val(Me.TxtUcet.Text)
            Ds.Fields("ID_Banka").Value = CInt(Val(Me.CboBanka.SelectedItem.DataValue))
            Ds.Fields("Banka_Text").Value = Trim(TxtBankaAdresa.Text)
            Ds.Fields("Swift").Value = Trim(TxtSwift.Text)
            Ds.Fields("IBAN").Value = Trim(TxtIBAN.Text)
            Ds.Fields("CisloUctu_KodBanky").Value = Me.TxtKodBanky.Text
            ' Only the digits extracted from the text are stored in CisloUctu_System.
            Ds.Fields("CisloUctu_System").Value = MdCore.df.STRING_ExtractNumbers(Me.CisloUctuSystem.Text, False)

            Ds.Fields("ID_Mena").Value = Val(Me.CboMena.SelectedItem.DataValue)
            Ds.Fields("Popis").Value = Trim(TxtPoznamka.Text)
            If chkHlavni.Checked = True Then
                Ds.Fields("Je_Hlavni").Value = 1
            Else
                Ds.Fields("Je_Hlavni").Value = 0
            End If
            If optPlatnyUcet.Checked = True Then
                Ds.Fields("Je_Platny").Value = 1
            Else
                Ds.Fields("Je_Platny").Value = 0
            End If
            ' If neither print option is checked, VolbaTisku keeps its stored value.
            If optPrintUcet.Checked = True Then
                Ds.Fields("VolbaTisku").Value = Core.Setting.Enums.VolbyTiskuBankovnihoUctu.TisknoutUcet
            ElseIf optPrintIBAN.Checked = True Then
                Ds.Fields("VolbaTisku").Value = Core.Setting.Enums.VolbyTiskuBankovnihoUctu.TisknoutIBAN
            End If
            Ds.Fields("Stav_Castka").Value = nm_Castka.Value

            Ds.Fields("Stav_Datum").Value = DT_Pocatek.Value

            ' If the SELECT found no row, nothing is written, because the form never inserts.
            Ds.Update(, )

        End If

        Ds.Close()
        Ds = Nothing
    End Sub

    Private Sub CboBanka_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBanka.ValueChanged
        ' Skipped during construction so loaded values survive; after that, picking a bank refills
        ' address and bank code from its list item.
        If Loaded = False Then Exit Sub
        Try
            Me.TxtBankaAdresa.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(CInt(CboBanka.SelectedItem.DataValue), 1)
            Me.TxtKodBanky.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(CInt(CboBanka.SelectedItem.DataValue), 2)
        Catch : End Try
    End Sub

    Private Sub CboMena_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboMena.ValueChanged
        Try
            Me.LblMena.Text = Core.NETCore.Ciselniky.Ciselnik.GetItem(CInt(CboMena.SelectedItem.DataValue), 2)
        Catch
            ' Shown when the selection is empty or the lookup fails.
            Me.LblMena.Text = "---"
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult already closes a modal form; a modeless one has to be closed
        ' explicitly. Either way, Closing does the saving.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Add_BankUcet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Saving and deleting happen only here, so closing through the buttons and closing the
        ' window behave the same.
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                'ULOZIT 
                If ValidateForm() = True Then
                    Call Ulozit()
                Else
                    ' Resetting DialogResult together with e.Cancel keeps the dialog open so the
                    ' user can correct the currency.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' Any close other than a valid OK, including the window's close button, discards a
                ' newly added row.
                If AddNewMode = True Then
                    Me.DeleteOnCancelNew()
                End If
        End Select
    End Sub

    Private Function ValidateForm() As Boolean


        ' A currency DataValue below 1, such as 0 for an empty choice, counts as not filled in.
        If Me.CboMena.SelectedItem.DataValue < 1 Then

            MsgBox("Musíte vyplnit platnouměnu", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Return False
        End If

        Return True
    End Function


    Private Sub DeleteOnCancelNew()
        Dim Ds As New ADODB.Recordset
        ' The row is removed by ID alone, with no other condition.
        Ds.Open("DELETE GLOBAL_BankovniUcty WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Ds = Nothing
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Ulozit()
    End Sub
    ''' <summary>
    ''' Set only in Nacist, so it holds the stored flag, not the user's later clicks.
    ''' </summary>
    Dim PrevHlavniValue As Boolean
    ''' <summary>
    ''' Switching the radio pair raises CheckedChanged on both buttons, so each one re-applies
    ''' SetTlacitka.
    ''' </summary>
    Private Sub optNeplatnyUcet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNeplatnyUcet.CheckedChanged
        Call SetTlacitka()
    End Sub
    Private Sub SetTlacitka()
        ' An invalid account cannot be main: the box is forced off and locked. Making the account
        ' valid again restores the loaded flag, not the last manual choice.
        If optNeplatnyUcet.Checked Then
            Me.chkHlavni.Checked = False
            Me.chkHlavni.Enabled = False
        Else
            Me.chkHlavni.Enabled = True
            Me.chkHlavni.Checked = PrevHlavniValue
        End If
    End Sub
    Private Sub optPlatnyUcet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPlatnyUcet.CheckedChanged
        Call SetTlacitka()
    End Sub

End Class
End Namespace
