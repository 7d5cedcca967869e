''' <summary>
''' A dialog for choosing the VAT breakdown of one DOKLADY_Polozky row, identified by the ID given
''' to the constructor. Nacist reads the row, preselects its stored breakdown in CboCleneniDPH and
''' shows in LblRozcleneno whether the value was set by hand, pre-posted or is still open. Saving
''' happens only in the Closing handler, which calls Ulozit when DialogResult is OK or Retry. Ulozit
''' records the choice with the server time and the current user, and keeps the dialog open if it
''' fails. BtnPredkontovat clears the manual flag, hands the row to CleneniDPH_Polozka and reloads
''' the display.
''' </summary>
Public Class CleneniDPH_PolozkaDokladu
    ''' <summary>
    ''' Row ID; it stays -1 until the constructor assigns it.
    ''' </summary>
    Dim iID As Int32 = -1
    ''' <summary>
    ''' Set by Ulozit and read by the Closing handler to decide whether closing is cancelled.
    ''' </summary>
    Dim bChybaUlozeni As Boolean = False

    Public Sub New(ByVal IDPolozka As Int32)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = IDPolozka
        ' Runs after InitializeComponent because Nacist fills CboCleneniDPH and LblRozcleneno.
        Call Nacist()
    End Sub

    ''' <summary>
    ''' If no row matches, the controls keep their designer state; errors are reported through
    ''' RaiseErr rather than thrown.
    ''' </summary>
    Private Sub Nacist()
        Try
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * from DOKLADY_Polozky where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                ' Appending "" turns a Null field into an empty string, so Val returns 0 instead
                ' of failing; Null becomes "" and then 0.
                Ucto.DPH.UI.DefaultInstance.Seznam_CleneniDPH(CboCleneniDPH, Val(rs.Fields("DPH_IDCleneni").Value & ""))

                ' A manual setting (DPH_Nastaveno = 1) takes priority over
                ' UCT_Predkontovano_Doklad = 2; only when neither holds is the label grey.
                If Val(rs.Fields("DPH_Nastaveno").Value & "") = 1 Then
                    LblRozcleneno.Text = Translator.LocalizedStringByKey("<LS:365#>") & rs.Fields("DPH_Nastaveno_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(Val(rs.Fields("DPH_Nastaveno_IDUzivatel").Value & ""), "")
                    LblRozcleneno.ForeColor = Color.Crimson

                ElseIf Val(rs.Fields("UCT_Predkontovano_Doklad").Value & "") = 2 Then
                    LblRozcleneno.Text = Translator.LocalizedStringByKey("<LS:365#>") & Translator.LocalizedStringByKey("<LS:366#>")
                    LblRozcleneno.ForeColor = Color.Crimson
                Else
                    LblRozcleneno.Text = Translator.LocalizedStringByKey("<LS:367#>")
                    LblRozcleneno.ForeColor = Color.DarkGray
                End If
            End If
            rs.Close()
            rs = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    Private Sub Ulozit()
        ' Reset first, so an earlier failed save does not cancel this close.
        bChybaUlozeni = False
        Dim rs As New ADODB.Recordset
        Try
            rs.Open("SELECT * from DOKLADY_Polozky where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                ' Any exception in this block sets bChybaUlozeni, so the dialog stays open.
                rs.Fields("DPH_IDCleneni").Value = CboCleneniDPH.SelectedItem.DataValue
                rs.Fields("DPH_Nastaveno").Value = 1
                ' The timestamp comes from the server clock, not the local machine.
                rs.Fields("DPH_Nastaveno_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                rs.Fields("DPH_Nastaveno_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID
                rs.Update()
            End If
            rs.Close()
            rs = Nothing
        Catch
            bChybaUlozeni = True
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        Finally
            ' Runs only when the Try failed before its own Close; a pending edit is cancelled
            ' before closing so the partial changes are dropped.
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
                rs.Close()
            End If
            rs = Nothing
        End Try
    End Sub

    Private Function ValidateForm() As Boolean
        Return True

    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The save is not done here: a modal dialog closes when DialogResult is set, and saving
        ' happens in the Closing handler.
        DialogResult = Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' With Cancel, the Closing handler skips saving.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel closes without saving. OK and Retry both save here, as the dialog closes.
    ''' ValidateForm always returns True, so saving always runs; the close is cancelled only when saving fails.
    ''' </summary>
    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.ValidateForm() Then
                Call Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End If
        If DialogResult = Windows.Forms.DialogResult.Retry Then
            If ValidateForm() Then
                Call Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub BtnPredkontovat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPredkontovat.Click
        ' Any answer other than Yes leaves the row untouched.
        If MsgBox(Translator.LocalizedStringByKey("<LS:378#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim rs2 As New ADODB.Recordset
        ' Opening a recordset with an UPDATE statement just executes it; no rows come back.
        rs2.Open("UPDATE DOKLADY_Polozky SET DPH_Nastaveno=0 WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs2 = Nothing
        Ucto.DPH.UI.DefaultInstance.CleneniDPH_Polozka(iID)
        ' Reloads so the combo and label show what CleneniDPH_Polozka left in the row.
        Call Nacist()
    End Sub

    Private Sub btnNastaveni_Click(sender As System.Object, e As System.EventArgs) Handles btnNastaveni.Click
        ' Opens the UC_DPH settings section; nothing on this form is reloaded afterwards.
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_DPH, True)
    End Sub
End Class
