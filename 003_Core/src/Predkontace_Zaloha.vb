' Edits the debit (MD) and credit (DL) account codes of one DOKLADY_VAZBY_Zalohy row, chosen by
' the ID passed to the constructor. The constructor loads the row into the two account controls
' and a status label. The Closing handler writes the codes back only when DialogResult is OK or
' Retry, marking the row as pre-posted with the server time and the current user. The pre-post
' button resets the flag, lets Ucto.Uctovani.PreuctovatZalohu process the row, and reloads. Load
' and save errors go to UI.RaiseErr.
Imports Core.NETCore.UserInterface

''' <summary>
''' Form Predkontace zalohy na doklad
''' </summary>
''' <remarks>Obslužný PopUp formulář obsahuje jen možnost edituje předkontací</remarks>
Public Class Predkontace_Zaloha
    ''' <summary>
    ''' Stays -1 until the constructor sets it. Every query filters on this ID, so if no row
    ''' matches, loading leaves the controls empty and saving writes nothing.
    ''' </summary>
    Dim iID As Integer = -1 'ID Polozky dokladu

    Public Sub New(ByVal IDPolozka As Integer)
        InitializeComponent()
        iID = IDPolozka
        ' Runs after InitializeComponent because it fills controls that must already exist.
        Nacist()
    End Sub

    ' Načte data z databáze
    Private Sub Nacist()
        Try
            Dim prsPolozka = New ADODB.Recordset
            prsPolozka.Open("SELECT * from DOKLADY_VAZBY_Zalohy where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If prsPolozka.EOF = False Then
                ' Appending "" turns a DBNull field into an empty string before Init.
                Ucet_Zaklad_MD.Init((prsPolozka.Fields("UCT_Ucet_MD").Value & ""))
                Ucet_Zaklad_DL.Init((prsPolozka.Fields("UCT_Ucet_DL").Value & ""))
                ' A null flag gives Val("") = 0 and falls to the grey text in the Else branch.
                ' Flag 1 shows the date and user name, and flag 2 shows a second localized text.
                If Val(prsPolozka.Fields("UCT_Predkontovano").Value & "") = 1 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:408#>") & prsPolozka.Fields("UCT_Predkontovano_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(Val(prsPolozka.Fields("UCT_Predkontovano_IDUzivatel").Value & ""))
                    LblPredkontovano.ForeColor = Color.Crimson
                ElseIf Val(prsPolozka.Fields("UCT_Predkontovano").Value & "") = 2 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:408#>") & Translator.LocalizedStringByKey("<LS:409#>")
                    LblPredkontovano.ForeColor = Color.Crimson
                Else
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:410#>")
                    LblPredkontovano.ForeColor = Color.DarkGray
                End If
            End If
            prsPolozka.Close()
            prsPolozka = Nothing

        Catch
            UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub

#Region "Ulozit"

    ' Uloží data do databáze
    Private Sub Ulozit()
        Try
            Dim prsPolozka = New ADODB.Recordset
            prsPolozka.Open("SELECT * from DOKLADY_VAZBY_Zalohy where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If prsPolozka.EOF = False Then
                prsPolozka.Fields("UCT_Ucet_MD").Value = Ucet_Zaklad_MD.Ucet.Ucet
                prsPolozka.Fields("UCT_Ucet_DL").Value = Ucet_Zaklad_DL.Ucet.Ucet
                ' Saving always sets flag 1, so the next load shows the save date and user.
                prsPolozka.Fields("UCT_Predkontovano").Value = 1
                ' Uses the server clock, so timestamps do not depend on the client machine.
                prsPolozka.Fields("UCT_Predkontovano_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                prsPolozka.Fields("UCT_Predkontovano_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID
                prsPolozka.Update()
            End If
            prsPolozka.Close()
            prsPolozka = Nothing

        Catch
            UI.RaiseErr(Err.Description, Reflection.MethodBase.GetCurrentMethod, True)
        End Try

    End Sub

    ''' <summary> Zvaliduje zadání formuláře </summary>
    ''' <returns>TRUE - Zadanje je validní</returns>
    Private Function ValidateForm() As Boolean
        ' Returns True, so closing with OK or Retry always saves.
        Return True
    End Function

#End Region

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' On a modal form, setting DialogResult already closes it. Close is needed only when the
        ' form is shown modelessly, and either way the Closing handler runs.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Poadavek na uložení uzavřeného formuláře
    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A Cancel result matches neither block, so nothing is written.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.ValidateForm Then
                Me.Ulozit()
            Else
                ' Cancelling the Closing event keeps the form open for correction.
                e.Cancel = True
            End If
        End If
        If Me.DialogResult = Windows.Forms.DialogResult.Retry Then
            If Me.ValidateForm Then
                Me.Ulozit()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub BtnPredkontovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPredkontovat.Click
        If MsgBox(Translator.LocalizedStringByKey("<LS:431#>"), vbOKCancel) <> vbOK Then Exit Sub
        ' Opening a recordset on an UPDATE executes it directly, setting the flag to 0 before
        ' re-posting.
        Dim prs As New ADODB.Recordset : prs.Open("UPDATE DOKLADY_VAZBY_Zalohy SET UCT_Predkontovano=0 WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) : prs = Nothing

        ' Předkontuje
        Ucto.Uctovani.PreuctovatZalohu(iID)
        ' Reloads so the accounts and label show what PreuctovatZalohu wrote to the row.
        Nacist()
    End Sub

    Private Sub btnNastaveni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastaveni.Click
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_Predkontace, True)
    End Sub
End Class
