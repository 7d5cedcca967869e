' Edits one row of the AUTOMAT table, picked by the numeric value of the form's Tag. The caller
' sets Tag and i_ID_Kontakt, then calls Nacist, which fills the product, transport and country
' lists, the amount range, the chosen action and its price or discount. OK writes these back
' through Ulozit. Cancel closes without saving, and in add mode it first asks to delete the row,
' so a new row must exist before the form opens. The four action radio buttons decide which of the
' price and discount fields can be edited.
Imports Core.NETCore

Namespace Setting.ActiveXControls.EditForms
Public Class Add_AutomatickaPolozka

    ''' <summary>
    ''' When True, cancelling offers to delete the row, so that an unfinished new row is not kept.
    ''' </summary>
    Public AddNewMode As Boolean = False
    ''' <summary>
    ''' Saved into ID_Kontakt and used for the customer price lookup. It stays -1 unless the caller
    ''' sets it.
    ''' </summary>
    Public i_ID_Kontakt As Integer = -1

    Public Sub Nacist()
        Dim rs As New ADODB.Recordset
        ' Cursor type 2 with lock type 3 gives a dynamic, optimistically locked recordset. If no
        ' row matches the Tag, every control keeps its previous state.
        rs.Open("SELECT * from AUTOMAT where ID=" & Val(Me.Tag), currentConnection.mdCurrent.ADO, 2, 3)
        If rs.EOF = False Then
            ' Appending "" turns a database null into an empty string, and Val makes that 0, so a
            ' missing product, transport or country id selects nothing specific.
            Nacist_Produkty(Val(rs.Fields("ID_Produkt").Value & ""))
            NETCore.Dopravy.Doprava.ListOfDopravy(Me.cboDoprava, Val(rs.Fields("Pod_ID_Doprava").Value & ""), True, Translator.LocalizedStringByKey("<LS:1233#>"))
            df.CISELNIK_GetCiselnik(5, Me.CboStat, 1, Val(rs.Fields("Pod_ID_Stat").Value & ""), True, Translator.LocalizedStringByKey("<LS:1234#>"), CoreOld.enums_CntrSortType.OrderBy_SortIndex, CoreOld.enums_CntrSortOrder.Order_Asc)
            Me.nm_CastkaOd.Value = NETCore.Database.cSysnum(rs.Fields("Pod_CastkaOD").Value & "")
            Me.nm_CastkaDo.Value = NETCore.Database.cSysnum(rs.Fields("Pod_CastkaDo").Value & "")

            ' Checking a radio button here raises its CheckedChanged handler, and Set_Tlacitka
            ' runs again below, so the field enabling always matches the loaded action.
            Me.SetAkce(Val(rs.Fields("ID_Akce").Value & ""))

            Me.nm_PevnaCena.Value = NETCore.Database.cSysnum(rs.Fields("RS_PevnaCena").Value & "")
            Me.nm_Sleva.Value = NETCore.Database.cSysnum(rs.Fields("RS_Sleva").Value & "")
        End If
        rs.Close()
        rs = Nothing

        Me.Set_Tlacitka()

    End Sub

    ''' <summary>
    ''' Lists only products with Je_Sluzba above zero, shown as "code - name" and sorted by code,
    ''' then selects the one whose id equals ID.
    ''' </summary>
    Public Sub Nacist_Produkty(ByVal ID As Integer)
        Me.CboProdukt.Items.Clear()
        ' Errors from clearing the text are ignored. The items are already gone at this point.
        Try
            Me.CboProdukt.Clear()
            Me.CboProdukt.ResetText()
        Catch
        End Try
        Me.CboProdukt.Refresh()

        Dim rs As New ADODB.Recordset
        ' Lock type 1 opens the recordset read-only, since this method only reads products.
        rs.Open("SELECT * from SKLAD_Produkty where Je_Sluzba>0 order by Kod_Zbozi ", currentConnection.mdCurrent.ADO, 2, 1)
        While rs.EOF = False
            Me.CboProdukt.Items.Add(rs.Fields("ID").Value, Trim(rs.Fields("Kod_Zbozi").Value & "") & " - " & Trim(rs.Fields("Nazev_2").Value & ""))
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        ' Nastavení položky
        For index As Integer = 0 To (Me.CboProdukt.Items.Count - 1)
            If Me.CboProdukt.Items(index).DataValue = ID Then
                Me.CboProdukt.SelectedIndex = index
                Return
            End If
        Next index
        ' When no item matches, for example when ID is 0, the first product in code order is
        ' selected.
        Me.CboProdukt.SelectedIndex = 0

    End Sub

    Public Sub Ulozit()
        Dim rs As New ADODB.Recordset
        ' Saving reopens the row by Tag rather than reusing the recordset from Nacist. If the row
        ' has been deleted, nothing is written and no error is raised.
        rs.Open("SELECT * from AUTOMAT where ID=" & Val(Me.Tag), currentConnection.mdCurrent.ADO, 2, 3)
        If rs.EOF = False Then

            rs.Fields("ID_Kontakt").Value = i_ID_Kontakt
            rs.Fields("ID_Produkt").Value = Me.CboProdukt.SelectedItem.DataValue
            rs.Fields("Pod_ID_Doprava").Value = Me.cboDoprava.SelectedItem.DataValue
            rs.Fields("Pod_ID_Stat").Value = Me.CboStat.SelectedItem.DataValue
            rs.Fields("Pod_CastkaOd").Value = Me.nm_CastkaOd.Value
            rs.Fields("Pod_CastkaDo").Value = Me.nm_CastkaDo.Value
            rs.Fields("ID_Akce").Value = Me.GetAkce()
            rs.Fields("RS_PevnaCena").Value = Me.nm_PevnaCena.Value
            rs.Fields("RS_Sleva").Value = Me.nm_Sleva.Value
            rs.Update()
        End If
        rs.Close()
        rs = Nothing
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Ulozit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        If Me.AddNewMode = True Then
            ' The delete call receives a confirmation text, so the row may stay if the user
            ' declines.
            Database.RecordControl.DefaultInstance.DeleteRecord("AUTOMAT", Val(Me.Tag), False, "Opravdu odstranit vybraný záznam?")
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the radio buttons in a fixed order and returns Nezauctovat when none is checked, which
    ''' mirrors the Case Else fallback in SetAkce.
    ''' </summary>
    Public Function GetAkce() As CoreOld.enums_AutomatickaPolozkaAkce
        If Me.Opt_Neuctovat.Checked = True Then
            Return CoreOld.enums_AutomatickaPolozkaAkce.Nezauctovat
        ElseIf Me.Opt_Uctovat_Normal.Checked = True Then
            Return CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_CenazKarty
        ElseIf Me.Opt_Uctovat_Jinacena.Checked = True Then
            Return CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_JinaCena
        ElseIf Me.Opt_Uctovat_Sleva.Checked = True Then
            Return CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_PridatSlevu
        End If
        Return CoreOld.enums_AutomatickaPolozkaAkce.Nezauctovat
    End Function

    Public Sub SetAkce(ByVal akce As CoreOld.enums_AutomatickaPolozkaAkce)
        Select Case akce
            Case CoreOld.enums_AutomatickaPolozkaAkce.Nezauctovat
                Me.Opt_Neuctovat.Checked = True
            Case CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_CenazKarty
                Me.Opt_Uctovat_Normal.Checked = True
            Case CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_JinaCena
                Me.Opt_Uctovat_Jinacena.Checked = True
            Case CoreOld.enums_AutomatickaPolozkaAkce.Zauctovat_PridatSlevu
                Me.Opt_Uctovat_Sleva.Checked = True
            Case Else
                Me.Opt_Neuctovat.Checked = True

        End Select
    End Sub

    ''' <summary>
    ''' A fixed price is editable only for the other-price action, and a discount only for the
    ''' discount action. For example, choosing the discount action enables nm_Sleva and disables
    ''' nm_PevnaCena.
    ''' </summary>
    Public Sub Set_Tlacitka()
        If Me.Opt_Uctovat_Jinacena.Checked = True Then
            Me.nm_PevnaCena.Enabled = True
        Else
            Me.nm_PevnaCena.Enabled = False
        End If
        If Me.Opt_Uctovat_Sleva.Checked = True Then
            Me.nm_Sleva.Enabled = True
        Else
            Me.nm_Sleva.Enabled = False
        End If
    End Sub

    Private Sub Opt_Neuctovat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Neuctovat.CheckedChanged
        Me.Set_Tlacitka()
    End Sub

    Private Sub Opt_Uctovat_Normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Uctovat_Normal.CheckedChanged
        Me.Set_Tlacitka()
    End Sub

    Private Sub Opt_Uctovat_Jinacena_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Uctovat_Jinacena.CheckedChanged
        Me.Set_Tlacitka()
    End Sub

    Private Sub Opt_Uctovat_Sleva_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Uctovat_Sleva.CheckedChanged
        Me.Set_Tlacitka()
    End Sub

    Private Sub CboProdukt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboProdukt.ValueChanged
        ' Shows the customer's selling price for the selected product. The lookup uses whatever
        ' contact id i_ID_Kontakt holds when the selection changes.
        Me.nm_CenazKarty.Value = Core.NETCore.Ceny.Prodejni.Zakaznika.Cena(Me.i_ID_Kontakt, CboProdukt.SelectedItem.DataValue, False).CenaProdejni
    End Sub

End Class
End Namespace
