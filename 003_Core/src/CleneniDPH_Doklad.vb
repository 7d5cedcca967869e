' Lets the user view and set the two VAT breakdown choices, basic and reduced rate, for one row of
' DOKLADY. The constructor stores the row ID and loads the two combos and a status label from that
' row. The row is saved when the form closes with OK or Retry, and a failed save keeps the form
' open. A separate button asks for confirmation, resets the row's breakdown flag, passes the row
' to Ucto.DPH.UI.DefaultInstance.CleneniDPH_Doklad, then reloads the form.
Imports Infragistics.Win

Public Class CleneniDPH_Doklad
    ''' <summary>
    ''' Document ID from the constructor. Every query in the form selects or updates the DOKLADY row
    ''' with this ID.
    ''' </summary>
    Dim iIDDoklad As Integer = -1
    ''' <summary>
    ''' Set by Ulozit and read by the Closing handler, which keeps the form open when the last save
    ''' failed.
    ''' </summary>
    Dim bChybaUlozeni As Boolean = False


    Public Sub New(ByVal IDDoklad As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        iIDDoklad = IDDoklad

        ' Runs after InitializeComponent, so the combos and the label already exist when they are
        ' filled.
        Call Nacist()


    End Sub

    Private Sub Nacist()
        Try

            Dim rsC As ADODB.Recordset = New ADODB.Recordset

            rsC.Open("SELECT * from DOKLADY where ID=" & iIDDoklad, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsC.EOF Then

                ' Appending "" turns a Null field into an empty string, which Val reads as 0, so a
                ' missing breakdown ID does not throw.
                Ucto.DPH.UI.DefaultInstance.Seznam_CleneniDPH(Me.CboCleneniDPHZakladni, Val(rsC.Fields("Castka_IDCleneni_Zakladni").Value & ""))
                Ucto.DPH.UI.DefaultInstance.Seznam_CleneniDPH(Me.CboCleneniDPHSnizena, Val(rsC.Fields("Castka_IDCleneni_Snizena").Value & ""))

                ' A flag of 1 shows the date and user name stored by Ulozit. Null, 0 and any other
                ' value reach the Else branch.
                If Val(rsC.Fields("Castka_Rozcleneno").Value & "") = 1 Then
                    Me.LblRozcleneno.Text = (Translator.LocalizedStringByKey("<LS:365#>") & rsC.Fields("Castka_Rozcleneno_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(Val(rsC.Fields("Castka_Rozcleneno_IDUzivatel").Value & ""), ""))
                    Me.LblRozcleneno.ForeColor = Color.Crimson
                ElseIf Val(rsC.Fields("Castka_Rozcleneno").Value & "") = 2 Then 'Kde je 2 je předkontace
                    Me.LblRozcleneno.Text = (Translator.LocalizedStringByKey("<LS:365#>") & Translator.LocalizedStringByKey("<LS:366#>"))
                    Me.LblRozcleneno.ForeColor = Color.Crimson
                Else
                    Me.LblRozcleneno.Text = Translator.LocalizedStringByKey("<LS:367#>")
                    Me.LblRozcleneno.ForeColor = Color.DarkGray
                End If
            End If
            rsC.Close()
            rsC = Nothing


        Catch ex As Exception
            ' The error is reported and not rethrown, so the form still opens with whatever was
            ' filled before the failure.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub


    Private Sub Ulozit()
        ' Cleared first so that a failure from an earlier attempt does not block closing after a
        ' good save.
        bChybaUlozeni = False
        Dim rsC As ADODB.Recordset = New ADODB.Recordset
        Try
            rsC.Open("SELECT * from DOKLADY where ID=" & iIDDoklad, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsC.EOF Then

                ' If a combo has no selected item, this throws. The catch reports it, and the form
                ' stays open.
                rsC.Fields("Castka_IDCleneni_Zakladni").Value = Me.CboCleneniDPHZakladni.SelectedItem.DataValue
                rsC.Fields("Castka_IDCleneni_Snizena").Value = Me.CboCleneniDPHSnizena.SelectedItem.DataValue
                ' A save always stores flag 1 with the server time and the current user's ID,
                ' which Nacist then shows in the label.
                rsC.Fields("Castka_Rozcleneno").Value = 1
                rsC.Fields("Castka_Rozcleneno_Datum").Value = DateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                rsC.Fields("Castka_Rozcleneno_IDUzivatel").Value = CurrentConnection.User.ID
                rsC.Update()

            End If
            rsC.Close()
            rsC = Nothing

        Catch ex As Exception
            bChybaUlozeni = True
            ' The error may come before Open succeeds or partway through editing fields. A pending
            ' edit is cancelled so that Close does not write it.
            If rsC.State = ADODB.ObjectStateEnum.adStateOpen Then
                If rsC.EditMode <> ADODB.EditModeEnum.adEditNone Then rsC.CancelUpdate()
                rsC.Close()
            End If
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

    Private Function ValidateForm() As Boolean


        Return True

    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' For a modal dialog, setting DialogResult is enough to close it. Either way, closing runs
        ' the Closing handler, which does the save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub


    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' Cancel skips the save, because the Closing handler saves only on OK or Retry.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Setting e.Cancel after a failed save keeps the dialog open with the user's selections
        ' intact.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then


            If Me.ValidateForm Then
                Call Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If

        End If

        If Me.DialogResult = Windows.Forms.DialogResult.Retry Then


            If Me.ValidateForm Then
                Call Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub BtnPredkontovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPredkontovat.Click

        If MsgBox(Translator.LocalizedStringByKey("<LS:368#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim rsC As ADODB.Recordset = New ADODB.Recordset
        ' Opening a recordset with an UPDATE statement just runs the statement. With the flag at
        ' 0, Nacist shows the neutral label unless the next call sets a new value.
        rsC.Open("UPDATE DOKLADY SET Castka_Rozcleneno=0 WHERE ID=" & iIDDoklad, CurrentConnection.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsC = Nothing

        Ucto.DPH.UI.DefaultInstance.CleneniDPH_Doklad(iIDDoklad)

        ' Reloads so the combos and label show what the previous call left in the row.
        Call Nacist()

    End Sub

    Private Sub btnNastaveni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastaveni.Click
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_DPH, True)
    End Sub
End Class
