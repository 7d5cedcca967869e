' Edits one row of UCTO_Predkontace, chosen by the ID given to the constructor, in a modal-style
' form. The constructor calls Nacist, which copies the row's columns into text boxes, option
' buttons and check boxes and fills two line combos from UCTO_SBL_Rozvaha and UCTO_SBL_Vysledovka.
' SetTlacitka then enables only the controls that fit the chosen account type, and every
' CheckedChanged handler reruns it. The buttons only set DialogResult and close. The Closing
' handler does the real work: OK writes the controls back through Ulozit, and any other close in
' add-new mode deletes the row.
Imports System.ComponentModel
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Public Class FrmUcet
    ''' <summary>
    ''' Key of the UCTO_Predkontace row that Nacist, Ulozit and DeleteOnCancelNew all address. It is
    ''' set once in the constructor.
    ''' </summary>
    Private iID As Integer = (-1)
    ''' <summary>
    ''' When True, closing the form without OK deletes row iID, so an unconfirmed new row does not
    ''' remain.
    ''' </summary>
    Private AddNewMode As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before Nacist, because Nacist writes straight into the
    ''' designer's controls.
    ''' </summary>
    Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub

    Public Sub Nacist()
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim sSQL As String
        sSQL = "SELECT * from UCTO_Predkontace WHERE ID=" & iID
        ' If no row has this ID, the EOF branch is skipped and the controls keep their designer
        ' defaults. SetTlacitka still runs at the end.
        rs.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            ' Cislo is padded by "#000000" to at least six digits and split into two three-digit
            ' halves, e.g. 21100 gives "021100", shown as "021" and "100". A value of more than
            ' six digits shows only its first six. Null or empty gives Val 0, shown as "000" and
            ' "000".
            TxtUcet.Text = Mid$(Format$(Val(rs.Fields("Cislo").Value & ""), "#000000"), 1, 3)
            TxtUcet2.Text = Mid$(Format$(Val(rs.Fields("Cislo").Value & ""), "#000000"), 4, 3)
            TxtPoznamka.Text = Trim(rs.Fields("Popis").Value & "")
            TxtNazev.Text = Trim(rs.Fields("Nazev").Value & "")
            ' A null or empty code gives Val 0, which matches no branch here or below. The option
            ' buttons of that group then keep whatever state they already had.
            If Val(rs.Fields("ID_TypUctu").Value & "") = 1 Then
                OptRozvahovy.Checked = True
            ElseIf Val(rs.Fields("ID_TypUctu").Value & "") = 2 Then
                OptVysledovkovy.Checked = True
            ElseIf Val(rs.Fields("ID_TypUctu").Value & "") = 3 Then
                OptZaverkovy.Checked = True
            ElseIf Val(rs.Fields("ID_TypUctu").Value & "") = 4 Then
                OptPodrozvahovy.Checked = True
            End If
            If Val(rs.Fields("ID_DruhUctu").Value & "") = 1 Then
                OptTypAktivni.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 2 Then
                OptTypPasivni.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 3 Then
                OptTypNakladovy.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 4 Then
                OptTypVynosovy.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 5 Then
                OptTyp_Zaverkovy_MD.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 6 Then
                OptTyp_Zaverkovy_DL.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 7 Then
                OptTyp_Podrozvahovy_MD.Checked = True
            ElseIf Val(rs.Fields("ID_DruhUctu").Value & "") = 8 Then
                OptTyp_Podrozvahovy_DL.Checked = True
            End If
            If Val(rs.Fields("ID_PodDruhUctu").Value & "") = 1 Then
                OptPodTyp_SledovatSaldo.Checked = True
            ElseIf Val(rs.Fields("ID_PodDruhUctu").Value & "") = 2 Then
                OptPodTyp_NeSledovatSaldo.Checked = True
            ElseIf Val(rs.Fields("ID_PodDruhUctu").Value & "") = 3 Then
                OptPodTyp_OvlivnujeDP.Checked = True
            ElseIf Val(rs.Fields("ID_PodDruhUctu").Value & "") = 4 Then
                OptPodTyp_NeOvlivnujeDP.Checked = True
            End If
            ' A flag counts as set only when its value is exactly 1. Any other value, including
            ' null, clears the check box.
            If Val(rs.Fields("JeOpravkovy").Value & "") = 1 Then
                ChkOpravkovy.Checked = True
            Else
                ChkOpravkovy.Checked = False
            End If
            If Val(rs.Fields("JeVnitropodnikovy").Value & "") = 1 Then
                ChkVnitropodnikovy.Checked = True
            Else
                ChkVnitropodnikovy.Checked = False
            End If
            If Val(rs.Fields("JeTechnicky").Value & "") = 1 Then
                ChkTechnicky.Checked = True
            Else
                ChkTechnicky.Checked = False
            End If
            If Val(rs.Fields("Inventarizovat").Value & "") = 1 Then
                ChkInventarizace.Checked = True
            Else
                ChkInventarizace.Checked = False
            End If
            ' Both combos are rebuilt and the stored line is selected. A stored ID that matches no
            ' item, or a null one (Val gives 0), falls back to the placeholder at index 0.
            NacistRadky_Rozvaha(CInt(Val(rs.Fields("IDRadek_Rozvaha").Value & "")))
            NacistRadky_Vysledovka(CInt(Val(rs.Fields("IDRadek_Vysledovka").Value & "")))
        End If
        rs.Close()
        rs = Nothing
        ' Runs even when no row was found. For a Rozvahovy or Vysledovkovy account it reloads the
        ' other statement's combo with -1, so only the matching combo keeps the stored line.
        SetTlacitka()
    End Sub


    Private Sub Ulozit()
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim sSQL As String
        sSQL = "SELECT * from UCTO_Predkontace WHERE ID=" & iID
        rs.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            ' Rebuilds the number that Nacist split. Each half is padded to at least three digits
            ' and the pair is joined, e.g. "21" and "100" give "021100", stored as 21100. A half
            ' longer than three digits makes the joined number longer.
            rs.Fields("Cislo").Value = Val(Format$(Val(TxtUcet.Text), "#000") & Format$(Val(TxtUcet2.Text), "#000"))
            ' Popis is stored exactly as typed, while Nazev is trimmed.
            rs.Fields("Popis").Value = TxtPoznamka.Text
            rs.Fields("Nazev").Value = Trim(TxtNazev.Text + "")
            ' If no option of a group is checked, the column is left untouched. A checked option
            ' writes its code even when SetTlacitka has disabled it.
            If OptRozvahovy.Checked = True Then
                rs.Fields("ID_TypUctu").Value = 1
            ElseIf OptVysledovkovy.Checked = True Then
                rs.Fields("ID_TypUctu").Value = 2
            ElseIf OptZaverkovy.Checked = True Then
                rs.Fields("ID_TypUctu").Value = 3
            ElseIf OptPodrozvahovy.Checked = True Then
                rs.Fields("ID_TypUctu").Value = 4
            End If
            If OptTypAktivni.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 1
            ElseIf OptTypPasivni.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 2
            ElseIf OptTypNakladovy.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 3
            ElseIf OptTypVynosovy.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 4
            ElseIf OptTyp_Zaverkovy_MD.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 5
            ElseIf OptTyp_Zaverkovy_DL.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 6
            ElseIf OptTyp_Podrozvahovy_MD.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 7
            ElseIf OptTyp_Podrozvahovy_DL.Checked = True Then
                rs.Fields("ID_DruhUctu").Value = 8
            End If
            If OptPodTyp_SledovatSaldo.Checked = True Then
                rs.Fields("ID_PodDruhUctu").Value = 1
            ElseIf OptPodTyp_NeSledovatSaldo.Checked = True Then
                rs.Fields("ID_PodDruhUctu").Value = 2
            ElseIf OptPodTyp_OvlivnujeDP.Checked = True Then
                rs.Fields("ID_PodDruhUctu").Value = 3
            ElseIf OptPodTyp_NeOvlivnujeDP.Checked = True Then
                rs.Fields("ID_PodDruhUctu").Value = 4
            End If
            If ChkOpravkovy.Checked = True Then
                rs.Fields("JeOpravkovy").Value = 1
            Else
                rs.Fields("JeOpravkovy").Value = 0
            End If
            If ChkVnitropodnikovy.Checked = True Then
                rs.Fields("JeVnitropodnikovy").Value = 1
            Else
                rs.Fields("JeVnitropodnikovy").Value = 0
            End If
            If ChkTechnicky.Checked = True Then
                rs.Fields("JeTechnicky").Value = 1
            Else
                rs.Fields("JeTechnicky").Value = 0
            End If
            If ChkInventarizace.Checked = True Then
                rs.Fields("Inventarizovat").Value = 1
            Else
                rs.Fields("Inventarizovat").Value = 0
            End If
            ' The placeholder item carries DataValue -1, so choosing it, or a reset made by
            ' SetTlacitka, stores -1.
            rs.Fields("IDRadek_Rozvaha").Value = CboRozvaha.SelectedItem.DataValue
            rs.Fields("IDRadek_Vysledovka").Value = CboVysledovka.SelectedItem.DataValue

            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Clears and refills CboRozvaha. The first item is a localized placeholder with DataValue -1,
    ''' followed by one item per UCTO_SBL_Rozvaha row, shown as "Radek - (S_1_S_2_S_3) - Nazev". It
    ''' then selects the item whose DataValue equals ID, or index 0 if none does, so passing -1
    ''' always lands on the placeholder.
    ''' </summary>
    Private Sub NacistRadky_Rozvaha(ByVal ID As Integer)
        Try
            Dim rs As ADODB.Recordset = New ADODB.Recordset
            Dim sSQL As String
            Me.CboRozvaha.Items.Clear()
            sSQL = "SELECT * from UCTO_SBL_Rozvaha "
            rs.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Me.CboRozvaha.Items.Add(-1, Translator.LocalizedStringByKey("<LS:735#>"))
            Do Until rs.EOF
                Me.CboRozvaha.Items.Add(rs.Fields("ID").Value, Trim(rs.Fields("Radek").Value & "") & " - (" & Trim(rs.Fields("S_1").Value & "") & "_" & Trim(rs.Fields("S_2").Value & "") & "_" & Trim(rs.Fields("S_3").Value & "") & ") - " & Trim(rs.Fields("Nazev").Value & ""))
                rs.MoveNext()
            Loop
            rs.Close()
            For i = 0 To Me.CboRozvaha.Items.Count - 1
                If CboRozvaha.Items.Item(i).DataValue = ID Then
                    CboRozvaha.SelectedIndex = i
                    Exit Sub
                End If
            Next
            CboRozvaha.SelectedIndex = 0
        Catch
            ' Any failure while loading is reported through RaiseErr with the ADO error text
            ' appended, and the combo keeps whatever items were added before the failure.
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:736#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub


    ''' <summary>
    ''' Same rebuild as NacistRadky_Rozvaha, but reads UCTO_SBL_Vysledovka into CboVysledovka, with
    ''' the same -1 placeholder and index-0 fallback.
    ''' </summary>
    Private Sub NacistRadky_Vysledovka(ByVal ID As Integer)
        Try
            Dim rs As ADODB.Recordset = New ADODB.Recordset
            Dim sSQL As String
            Me.CboVysledovka.Items.Clear()
            sSQL = "SELECT * from UCTO_SBL_Vysledovka "
            rs.Open(sSQL, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Me.CboVysledovka.Items.Add(-1, Translator.LocalizedStringByKey("<LS:735#>"))
            Do Until rs.EOF
                Me.CboVysledovka.Items.Add(rs.Fields("ID").Value, Trim(rs.Fields("Radek").Value & "") & " - (" & Trim(rs.Fields("S_1").Value & "") & "_" & Trim(rs.Fields("S_2").Value & "") & "_" & Trim(rs.Fields("S_3").Value & "") & ") - " & Trim(rs.Fields("Nazev").Value & ""))
                rs.MoveNext()
            Loop
            rs.Close()
            For i = 0 To Me.CboVysledovka.Items.Count - 1
                If CboVysledovka.Items.Item(i).DataValue = ID Then
                    CboVysledovka.SelectedIndex = i
                    Exit Sub
                End If
            Next
            CboVysledovka.SelectedIndex = 0
        Catch
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:736#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub


    Private Function ValidateForm() As Boolean

        Return True

    End Function


    ''' <summary>
    ''' Only records the result. Saving happens in the Closing handler, which reads this
    ''' DialogResult.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Every close passes through here, so this is the only place that saves or discards. Cancel,
    ''' and a close that did not come from a button, both reach Case Else.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Setting DialogResult back to None as well as cancelling the event keeps the
                    ' form open instead of returning OK to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                ' The row is deleted only in add-new mode. For an existing account, a cancelled
                ' edit simply leaves the database unchanged.
                If AddNewMode Then DeleteOnCancelNew()
        End Select
    End Sub

    ''' <summary>
    ''' Issues the DELETE through Recordset.Open. The statement returns no rows, so nothing is read
    ''' back.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim rsX As ADODB.Recordset = New ADODB.Recordset
        rsX.Open("DELETE FROM UCTO_Predkontace WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsX = Nothing
    End Sub

    Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' This handler and those below only rerun SetTlacitka, so the enabled state follows each new
    ''' selection.
    ''' </summary>
    Private Sub OptRozvahovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptRozvahovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptVysledovkovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptVysledovkovy.CheckedChanged
        SetTlacitka()
    End Sub


    Private Sub OptZaverkovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptZaverkovy.CheckedChanged
        SetTlacitka()

    End Sub

    Private Sub OptPodrozvahovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptPodrozvahovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTypAktivni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTypAktivni.CheckedChanged
        SetTlacitka()
    End Sub


    Private Sub OptTypPasivni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTypPasivni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTypNakladovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTypNakladovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTypVynosovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTypVynosovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTyp_Zaverkovy_MD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTyp_Zaverkovy_MD.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTyp_Zaverkovy_DL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTyp_Zaverkovy_DL.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTyp_Podrozvahovy_MD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTyp_Podrozvahovy_MD.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub OptTyp_Podrozvahovy_DL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTyp_Podrozvahovy_DL.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub ChkOpravkovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOpravkovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub ChkVnitropodnikovy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVnitropodnikovy.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub ChkTechnicky_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTechnicky.CheckedChanged
        SetTlacitka()
    End Sub

    ''' <summary>
    ''' Recomputes which controls are enabled; its outcome depends only on the four type options and
    ''' the Aktivni and Pasivni options. Each type option enables its own pair of kind options and
    ''' disables the others. All flag check boxes and sub-kind options are then disabled and
    ''' re-enabled per case. Disabling a control does not clear its Checked state.
    ''' </summary>
    Private Sub SetTlacitka()

        If OptRozvahovy.Checked = True Then
            OptTypAktivni.Enabled = True
            OptTypPasivni.Enabled = True
        Else
            OptTypAktivni.Enabled = False
            OptTypPasivni.Enabled = False
        End If
        If OptVysledovkovy.Checked = True Then
            OptTypNakladovy.Enabled = True
            OptTypVynosovy.Enabled = True
        Else
            OptTypNakladovy.Enabled = False
            OptTypVynosovy.Enabled = False
        End If
        If OptPodrozvahovy.Checked = True Then
            OptTyp_Podrozvahovy_DL.Enabled = True
            OptTyp_Podrozvahovy_MD.Enabled = True
        Else
            OptTyp_Podrozvahovy_DL.Enabled = False
            OptTyp_Podrozvahovy_MD.Enabled = False
        End If
        If OptZaverkovy.Checked = True Then
            OptTyp_Zaverkovy_DL.Enabled = True
            OptTyp_Zaverkovy_MD.Enabled = True
        Else
            OptTyp_Zaverkovy_DL.Enabled = False
            OptTyp_Zaverkovy_MD.Enabled = False
        End If

        ' Start with every flag and sub-kind control off, so any combination not matched below
        ' leaves them disabled.
        ChkOpravkovy.Enabled = False
        ChkTechnicky.Enabled = False
        ChkVnitropodnikovy.Enabled = False
        OptPodTyp_NeSledovatSaldo.Enabled = False
        OptPodTyp_SledovatSaldo.Enabled = False
        OptPodTyp_NeOvlivnujeDP.Enabled = False
        OptPodTyp_OvlivnujeDP.Enabled = False

        ' A Rozvahovy account enables the saldo sub-kinds and the technical and internal flags.
        ' The Opravkovy flag is enabled only when the kind is Aktivni, so Pasivni leaves it off.
        If OptRozvahovy.Checked = True And OptTypAktivni.Checked = True Then
            ChkOpravkovy.Enabled = True
            ChkTechnicky.Enabled = True
            ChkVnitropodnikovy.Enabled = True
            OptPodTyp_NeSledovatSaldo.Enabled = True
            OptPodTyp_SledovatSaldo.Enabled = True
        ElseIf OptRozvahovy.Checked = True And OptTypPasivni.Checked = True Then
            ChkOpravkovy.Enabled = False
            ChkTechnicky.Enabled = True
            ChkVnitropodnikovy.Enabled = True
            OptPodTyp_NeSledovatSaldo.Enabled = True
            OptPodTyp_SledovatSaldo.Enabled = True
        End If
        ' A Vysledovkovy account gets the DP sub-kinds instead of the saldo ones and uses only
        ' CboVysledovka. CboRozvaha is reset to the -1 placeholder, so a later save stores -1 for
        ' that line.
        If OptVysledovkovy.Checked = True Then
            ChkOpravkovy.Enabled = False
            ChkTechnicky.Enabled = True
            ChkVnitropodnikovy.Enabled = True
            OptPodTyp_NeOvlivnujeDP.Enabled = True
            OptPodTyp_OvlivnujeDP.Enabled = True
            CboVysledovka.Enabled = True
            CboRozvaha.Enabled = False
            NacistRadky_Rozvaha(-1)
        End If
        ' For Zaverkovy or Podrozvahovy accounts, all three flags stay disabled. The enabled state
        ' and selection of both combos are left as they were.
        If OptZaverkovy.Checked = True Or OptPodrozvahovy.Checked = True Then
            ChkOpravkovy.Enabled = False
            ChkTechnicky.Enabled = False
            ChkVnitropodnikovy.Enabled = False
        End If
        ' A Rozvahovy account uses only CboRozvaha, and CboVysledovka is reset to its -1
        ' placeholder.
        If OptRozvahovy.Checked = True Then
            CboRozvaha.Enabled = True
            CboVysledovka.Enabled = False
            NacistRadky_Vysledovka(-1)
        End If
        If OptVysledovkovy.Checked = True Then
            CboVysledovka.Enabled = True
            CboRozvaha.Enabled = False
            NacistRadky_Rozvaha(-1)
        End If

    End Sub

End Class
