' Keeps the wage-item edit form consistent and decides what happens when it closes. SetTlacitka
' first disables every amount and condition input, then re-enables only the groups whose option
' button or checkbox is checked. The CheckedChanged handlers rerun it whenever one of those
' controls changes. An OK close saves through Ulozit; any other close deletes the record with ID
' iID when AddNewMode is set. The test buttons evaluate the chosen rule through
' Mzdy.Vyplata.DefaultInstance for the current year and previous month, and the paired Od/Do
' spinners keep the lower bound no greater than the upper bound.
Imports Core.Mzdy.Enums
Imports Core.Zamestnanci

Namespace Setting.ActiveXControls.EditForms
Partial Public Class addMzdaPolozka
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because everything is switched off before anything is switched on, the result depends only
    ''' on the current checked states and not on earlier enabled states. That makes the method safe
    ''' to call repeatedly and in any order from the event handlers.
    ''' </summary>
    Private Sub SetTlacitka()
        cboOperator1.Enabled = False
        nmCastkaPevna.Enabled = False
        cboZdrojovaCastka2.Enabled = False
        cboOperator2.Enabled = False
        nmKoeficientPevny.Enabled = False

        cboOperator3.Enabled = False
        nmCastkaNadrizenyMin.Enabled = False
        nmCastkaNadrizenyMax.Enabled = False

        cboZdrojovaCastka4.Enabled = False
        cboOperator4.Enabled = False
        nmKoeficientNadrizenyMin.Enabled = False
        nmKoeficientNadrizenyMax.Enabled = False

        cboOperator5.Enabled = False
        CboPromenna.Enabled = False
        CboOperatorVypocetPromenna.Enabled = False
        nmKoeficientPromenna.Enabled = False

        cboPodminka.Enabled = False
        cboPodminkaNarustObratuObdobi.Enabled = False
        nmPodminkaNarustObratuObdobi_Od.Enabled = False
        nmPodminkaNarustObratuObdobi_Do.Enabled = False
        cboSmerObrat.Enabled = False

        cboPodminkaNarustZiskuObdobi.Enabled = False
        nmPodminkaNarustZiskuObdobi_Od.Enabled = False
        nmPodminkaNarustZiskuObdobi_Do.Enabled = False
        cboSmerZisk.Enabled = False

        cboTypLimituObdobi.Enabled = False
        cboPodminkaDny.Enabled = False
        cboPodminkaMesice.Enabled = False
        cboPodminkaRoky.Enabled = False

        ' Each amount-source option unlocks only its own operator, amount and coefficient
        ' controls. Each If is evaluated independently, so the enabled groups always mirror
        ' whichever options are checked.
        If optPevnaCastka.Checked Then
            cboOperator1.Enabled = True
            nmCastkaPevna.Enabled = True
        End If
        If optPevnyKoeficient.Checked Then
            cboZdrojovaCastka2.Enabled = True
            cboOperator2.Enabled = True
            nmKoeficientPevny.Enabled = True
        End If

        If optCastkaNadrizeny.Checked Then
            cboOperator3.Enabled = True
            nmCastkaNadrizenyMin.Enabled = True
            nmCastkaNadrizenyMax.Enabled = True
        End If
        If optKoeficientNadrizeny.Checked Then
            cboZdrojovaCastka4.Enabled = True
            cboOperator4.Enabled = True
            nmKoeficientNadrizenyMin.Enabled = True
            nmKoeficientNadrizenyMax.Enabled = True
        End If

        If optCastkaDlePromenne.Checked Then
            cboOperator5.Enabled = True
            CboPromenna.Enabled = True
            CboOperatorVypocetPromenna.Enabled = True
            nmKoeficientPromenna.Enabled = True
        End If

        ' The conditions are checkboxes rather than options, so several condition groups can be
        ' enabled together. For example, with both the turnover-growth and worked-time boxes
        ' checked, eight controls become editable.
        If chkPodminka.Checked Then
            cboPodminka.Enabled = True
        End If
        If chkPodminkaNarustObratuObdobi.Checked Then
            cboPodminkaNarustObratuObdobi.Enabled = True
            nmPodminkaNarustObratuObdobi_Od.Enabled = True
            nmPodminkaNarustObratuObdobi_Do.Enabled = True
            cboSmerObrat.Enabled = True
        End If
        If chkPodminkaNarustZiskuObdobi.Checked Then
            cboPodminkaNarustZiskuObdobi.Enabled = True
            nmPodminkaNarustZiskuObdobi_Od.Enabled = True
            nmPodminkaNarustZiskuObdobi_Do.Enabled = True
            cboSmerZisk.Enabled = True
        End If

        If chkPodminkaOdpracovanaDoba.Checked Then
            cboTypLimituObdobi.Enabled = True
            cboPodminkaDny.Enabled = True
            cboPodminkaMesice.Enabled = True
            cboPodminkaRoky.Enabled = True
        End If


    End Sub


    ''' <summary>
    ''' The save happens here rather than in BtnOK_Click, so modal and modeless use share the same
    ''' path. A failed validation sets e.Cancel, which keeps the form open with its entries intact.
    ''' Case Else also covers None, the result left when a modeless form is closed without either
    ''' button.
    ''' </summary>
    Private Sub addMzdaPolozka_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    e.Cancel = True
                End If
            Case Else
                If (AddNewMode = True) Then DeleteOnCancelNew()
        End Select
    End Sub
    ''' <summary>
    ''' Acts as the gate FormClosing checks before calling Ulozit; a False result would keep the
    ''' form open.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Runs a DELETE for the row of MZDY_CIS_Skupiny_Polozky whose ID equals iID on the shared
    ''' connection Core.CurrentConnection.mdCurrent.ADO. The statement returns no rows, so the
    ''' recordset serves only to execute it.
    ''' </summary>
    Private Sub DeleteOnCancelNew()
        Dim R1 As ADODB.Recordset = New ADODB.Recordset()
        Dim sSQl As String = "DELETE MZDY_CIS_Skupiny_Polozky WHERE ID=" & iID
        R1.Open(sSQl, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        R1 = Nothing
    End Sub

    ''' <summary>
    ''' In a modal dialog, assigning DialogResult already hides the form and raises FormClosing. A
    ''' modeless form needs the explicit Close, or it would stay open and never save.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    ''' <summary>
    ''' The Cancel result sends FormClosing into its non-saving branch, where a new item is deleted
    ''' again.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub optAplikaceKvartal_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAplikaceKvartal_2.ValueChanged

    End Sub

    Private Sub optAplikaceRok_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAplikaceRok_1.ValueChanged

    End Sub

    ''' <summary>
    ''' This and the following CheckedChanged handlers only rerun SetTlacitka, so the enabled state
    ''' of the inputs follows the checkbox or option the user just changed.
    ''' </summary>
    Private Sub UltraCheckEditor2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPodminka.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub chkPodminkaNarustObratuObdobi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPodminkaNarustObratuObdobi.CheckedChanged
        SetTlacitka()
    End Sub
    Private Sub UltraCheckEditor4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTlacitka()
    End Sub

    Private Sub chkPodminkaOdpracovanaDoba_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPodminkaOdpracovanaDoba.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optAplikaceMesicni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAplikaceMesicni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optAplikaceKvartalni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAplikaceKvartalni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub optAplikaceRocni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAplikaceRocni.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub chkPodminkaZisk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPodminkaNarustZiskuObdobi.CheckedChanged
        SetTlacitka()
    End Sub

    Private Sub btnTestPromenna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reads the variable id from CboPromenna's selected DataValue and shows the value
        ' GetPromenna returns. The month argument Now.Month - 1 with the current year targets the
        ' previous month; in May, for example, it passes 4.
        With Mzdy.Vyplata.DefaultInstance
            Dim iPromenna As Integer = CInt(CboPromenna.SelectedItem.DataValue)
            MsgBox(.GetPromenna(iPromenna, 158, -1, Now.Year, Now.Month - 1))
        End With
    End Sub

    Private Sub btnTestNarustObratu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnTestNarustTisku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Expects an item to be selected in cboPodminka, because its DataValue is converted with CInt.
    ''' The method shows the Boolean-like result of AplikacePodminka as text.
    ''' </summary>
    Private Sub btnTestPodminka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Mzdy.Vyplata.DefaultInstance
            Dim iPodminka As Integer = CInt(cboPodminka.SelectedItem.DataValue)
            MsgBox(.AplikacePodminka(iPodminka, 101, Now.Year, Now.Month - 1).ToString)
        End With
    End Sub

    ''' <summary>
    ''' Val parses only the leading number of each combo's text, so an empty box gives 0 and "3
    ''' roky" gives 3. The employment relation passed is the one Zamestnanec.IDAktivniPracovniPomer
    ''' returns for the same id.
    ''' </summary>
    Private Sub btnTestPodminkaDoba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With Mzdy.Vyplata.DefaultInstance
            MsgBox(.AplikacePodminkaOdpracovanaDoba(158, Zamestnanec.IDAktivniPracovniPomer(158), Val(cboPodminkaDny.Text), Val(cboPodminkaMesice.Text), Val(cboPodminkaRoky.Text), CInt(cboTypLimituObdobi.SelectedItem.DataValue), Now.Year, Now.Month - 1).ToString)
        End With
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        With Mzdy.Vyplata.DefaultInstance
            ' Returns silently when either the growth type or the direction is unselected, since
            ' reading DataValue from a missing SelectedItem would fail.
            If cboPodminkaNarustObratuObdobi.SelectedItem Is Nothing OrElse cboSmerObrat.SelectedItem Is Nothing Then Exit Sub
            Dim iTypNare As Integer = CInt(cboPodminkaNarustObratuObdobi.SelectedItem.DataValue)
            Dim iSmerObrat As Integer = CInt(cboSmerObrat.SelectedItem.DataValue)

            ' Passes the spinner range unchanged along with the current year and previous month,
            ' and shows the result via ToString.
            MsgBox(.AplikacePodminkaNarustObratu(iTypNare, iSmerObrat, nmPodminkaNarustObratuObdobi_Od.Value, nmPodminkaNarustObratuObdobi_Do.Value, Now.Year, Now.Month - 1).ToString)
        End With
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        With Mzdy.Vyplata.DefaultInstance
            ' Mirrors UltraButton1 but reads the profit-growth combos and spinners and calls
            ' AplikacePodminkaNarustZisku.
            If cboPodminkaNarustZiskuObdobi.SelectedItem Is Nothing OrElse cboSmerZisk.SelectedItem Is Nothing Then Exit Sub
            Dim iTypNare As Integer = CInt(cboPodminkaNarustZiskuObdobi.SelectedItem.DataValue)
            Dim iSmerObrat As Integer = CInt(cboSmerZisk.SelectedItem.DataValue)

            MsgBox(.AplikacePodminkaNarustZisku(iTypNare, iSmerObrat, nmPodminkaNarustZiskuObdobi_Od.Value, nmPodminkaNarustZiskuObdobi_Do.Value, Now.Year, Now.Month - 1).ToString)
        End With
    End Sub

    ''' <summary>
    ''' Raising Od above Do drags Do up with it; for example, Od 5 and Do 3 make Do 5. That
    ''' assignment fires Do's handler, but its test is then false, so the update does not loop.
    ''' </summary>
    Private Sub nmPodminkaNarustZiskuObdobi_Od_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPodminkaNarustZiskuObdobi_Od.ValueChanged
        If (nmPodminkaNarustZiskuObdobi_Od.Value > nmPodminkaNarustZiskuObdobi_Do.Value) Then
            nmPodminkaNarustZiskuObdobi_Do.Value = nmPodminkaNarustZiskuObdobi_Od.Value
        End If
    End Sub

    ''' <summary>
    ''' Lowering Do below Od pulls Od down to match; for example, Do 2 and Od 4 make Od 2.
    ''' </summary>
    Private Sub nmPodminkaNarustZiskuObdobi_Do_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPodminkaNarustZiskuObdobi_Do.ValueChanged
        If (nmPodminkaNarustZiskuObdobi_Od.Value > nmPodminkaNarustZiskuObdobi_Do.Value) Then
            nmPodminkaNarustZiskuObdobi_Od.Value = nmPodminkaNarustZiskuObdobi_Do.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Od ≤ Do rule to the turnover-growth range, moving Do up when Od passes it.
    ''' </summary>
    Private Sub nmPodminkaNarustObratuObdobi_Od_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPodminkaNarustObratuObdobi_Od.ValueChanged
        If (nmPodminkaNarustObratuObdobi_Od.Value > nmPodminkaNarustObratuObdobi_Do.Value) Then
            nmPodminkaNarustObratuObdobi_Do.Value = nmPodminkaNarustObratuObdobi_Od.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the counterpart turnover rule, moving Od down when Do drops below it.
    ''' </summary>
    Private Sub nmPodminkaNarustObratuObdobi_Do_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmPodminkaNarustObratuObdobi_Do.ValueChanged
        If (nmPodminkaNarustObratuObdobi_Od.Value > nmPodminkaNarustObratuObdobi_Do.Value) Then
            nmPodminkaNarustObratuObdobi_Od.Value = nmPodminkaNarustObratuObdobi_Do.Value
        End If
    End Sub
End Class
End Namespace
