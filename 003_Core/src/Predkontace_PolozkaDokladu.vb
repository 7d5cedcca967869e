' Shows and edits the MD and DL accounts, for both the Zaklad and the DPH amounts, of one row of
' DOKLADY_Polozky selected by iID. The constructor stores the ID and calls Nacist, which fills the
' four account pickers and a status label from the row. Closing with OK or Retry runs Ulozit,
' which writes the accounts back and stamps the row with flag 1, the server time and the current
' user. BtnPredkontovat resets the flag to 0, calls PreuctovatPolozku for the same row, then
' reloads.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Public Class Predkontace_PolozkaDokladu
    ''' <summary>
    ''' Stays -1 until the constructor runs, and is concatenated into every SQL statement as the row
    ''' ID.
    ''' </summary>
    Private iID As Integer = -1

    Public Sub New(ByVal IDPolozka As Integer)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        iID = IDPolozka
        ' Runs after InitializeComponent because it fills controls created there.
        Nacist()
    End Sub

    Private Sub Nacist()
        Try
            Dim RS As New ADODB.Recordset
            RS.Open("SELECT * from DOKLADY_Polozky where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not RS.EOF Then

                ' Appending "" turns a database null into an empty string before Init.
                Ucet_Zaklad_MD.Init(RS("UCT_Ucet_MD").Value & "")
                Ucet_Zaklad_DL.Init(RS("UCT_Ucet_DL").Value & "")
                Ucet_DPH_MD.Init(RS("UCT_Ucet_DPH_MD").Value & "")
                Ucet_DPH_DL.Init(RS("UCT_Ucet_DPH_DL").Value & "")

                ' Flag 1 shows the stamp date and user name, and flag 2 shows a second text, both
                ' in crimson. Anything else, including null (Val("") is 0), gives a gray label.
                If Val(RS("UCT_Predkontovano_Doklad").Value & "") = 1 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:365" & "#>") & RS("UCT_Predkontovano_Doklad_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(RS("UCT_Predkontovano_Doklad_IDUzivatel").Value & "")), "")
                    LblPredkontovano.ForeColor = Color.Crimson
                ElseIf Val(RS("UCT_Predkontovano_Doklad").Value & "") = 2 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:365" & "#>") & Translator.LocalizedStringByKey("<LS:366" & "#>")
                    LblPredkontovano.ForeColor = Color.Crimson
                Else
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:367" & "#>")
                    LblPredkontovano.ForeColor = Color.DarkGray
                End If
            End If
            RS.Close()
            RS = Nothing
        Catch ex As Exception
            ' When the row is missing, EOF skips all assignments and the controls keep their
            ' designer defaults.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        End Try
    End Sub

    Private Sub Ulozit()
        Dim RS As New ADODB.Recordset
        Try
            RS.Open("SELECT * from DOKLADY_Polozky where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not RS.EOF Then
                RS("UCT_Ucet_MD").Value = Ucet_Zaklad_MD.Ucet.Ucet
                RS("UCT_Ucet_DL").Value = Ucet_Zaklad_DL.Ucet.Ucet
                RS("UCT_Ucet_DPH_MD").Value = Ucet_DPH_MD.Ucet.Ucet
                RS("UCT_Ucet_DPH_DL").Value = Ucet_DPH_DL.Ucet.Ucet
                ' Saving always sets flag 1, so on the next load Nacist shows the crimson label
                ' with this date and user.
                RS("UCT_Predkontovano_Doklad").Value = 1
                RS("UCT_Predkontovano_Doklad_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                RS("UCT_Predkontovano_Doklad_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID
                ' The update only happens inside the EOF check, so a missing row saves nothing.
                RS.Update()
            End If
            RS.Close()
            RS = Nothing
        Catch ex As Exception
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
        Finally
            ' Only acts when an exception left the recordset open, because the normal path has
            ' already set RS to Nothing. Pending edits are cancelled so partial field writes are
            ' not committed.
            If RS IsNot Nothing AndAlso RS.State = ADODB.ObjectStateEnum.adStateOpen Then
                If RS.EditMode <> ADODB.EditModeEnum.adEditNone Then RS.CancelUpdate()
                RS.Close()
            End If
        End Try
    End Sub

    Private Function ValidateForm() As Boolean
        Return True
    End Function

#Region "UI Events"

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' A modal form closes itself once DialogResult is set. Either way the Closing handler runs
        ' and saves.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnRetry_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK and Retry both save. Any other result closes without writing.
    ''' </summary>
    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
            Else
                ' Cancelling the close keeps the dialog open with its edits.
                e.Cancel = True
            End If
        End If
        If Me.DialogResult = System.Windows.Forms.DialogResult.Retry Then
            If ValidateForm() Then
                Ulozit()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

    Private Sub BtnPredkontovat_Click(sender As System.Object, e As System.EventArgs) Handles BtnPredkontovat.Click
        If MsgBox(Translator.LocalizedStringByKey("<LS:397" & "#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim RS As New ADODB.Recordset
            ' Opening a recordset with an UPDATE only executes the statement. The flag is reset
            ' before PreuctovatPolozku runs, and Nacist then shows whatever the row now holds.
            ' Pressing OK afterwards still overwrites it through Ulozit.
            RS.Open("UPDATE DOKLADY_Polozky SET UCT_Predkontovano_Doklad=0 WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RS = Nothing

            Ucto.Uctovani.PreuctovatPolozku(iID)

            Nacist()
        End If
    End Sub

    Private Sub btnNastaveni_Click(sender As System.Object, e As System.EventArgs) Handles btnNastaveni.Click
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_Predkontace, True)
    End Sub
End Class
