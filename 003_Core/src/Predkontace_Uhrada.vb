' A dialog for one row of DOKLADY_Uhrady, chosen by the ID given to the constructor. Nacist loads
' the row's two account codes into the account controls and shows its pre-posting state in a
' label. Closing the form with OK or Retry runs ValidateForm and then Ulozit, which writes the
' accounts back and marks the row as pre-posted. BtnPredkontovat clears that mark, calls
' PreuctovatUhradu for the same ID and reloads the form.
Imports System.ComponentModel

Public Class Predkontace_Uhrada
    'ID POLOZKY
    Private iID As Integer = -1
    ''' <summary>
    ''' Set by Ulozit and read by the Closing handler, which keeps the form open while it is True.
    ''' </summary>
    Private bChybaUlozeni As Boolean = False

    Public Sub New(ByVal IDPolozka As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iID = IDPolozka
        ' Runs after InitializeComponent because Nacist writes into the controls created there.
        Nacist()

    End Sub


    Private Sub Nacist()
        Try
            Dim rs1 As New ADODB.Recordset
            rs1.Open("SELECT * from DOKLADY_Uhrady where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs1.EOF = False Then
                'CASTKA DANE
                Ucet_Zaklad_MD.Init(rs1.Fields("UCT_Ucet_MD").Value & "")
                Ucet_Zaklad_DL.Init(rs1.Fields("UCT_Ucet_DL").Value & "")


                ' Status 1 shows the stored date and user name, and 2 adds a second localized
                ' text. Any other value, including null (Val("") gives 0), shows the gray text.
                If Val(rs1.Fields("UCT_Predkontovano").Value & "") = 1 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:408#>") & rs1.Fields("UCT_Predkontovano_Datum").Value & " - " & Core.Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(rs1.Fields("UCT_Predkontovano_IDUzivatel").Value & "")), "")
                    LblPredkontovano.ForeColor = Color.Crimson
                Else
                    If Val(rs1.Fields("UCT_Predkontovano").Value & "") = 2 Then
                        LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:408#>") & Translator.LocalizedStringByKey("<LS:409#>")
                        LblPredkontovano.ForeColor = Color.Crimson
                    Else
                        LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:410#>")
                        LblPredkontovano.ForeColor = Color.DarkGray
                    End If
                End If


            End If
            rs1.Close()
            rs1 = Nothing

        Catch
            ' If loading fails, the error is reported and the controls keep whatever had been set
            ' before the failure.
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub

    Private Sub Ulozit()
        Dim rs1 As New ADODB.Recordset
        ' Reset on each call, so an earlier failure does not block a later successful close.
        bChybaUlozeni = False
        Try

            rs1.Open("SELECT * from DOKLADY_Uhrady where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If rs1.EOF = False Then

                'CASTKA DANE
                rs1.Fields("UCT_Ucet_MD").Value = Ucet_Zaklad_MD.Ucet.Ucet
                rs1.Fields("UCT_Ucet_DL").Value = Ucet_Zaklad_DL.Ucet.Ucet


                ' Saving always sets the mark to 1 with the server time and the current user, so
                ' the next Nacist shows the crimson label with those values.
                rs1.Fields("UCT_Predkontovano").Value = 1
                rs1.Fields("UCT_Predkontovano_Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
                rs1.Fields("UCT_Predkontovano_IDUzivatel").Value = Core.CurrentConnection.mdCurrent.User.ID
                ' If no row matches, nothing is written and the flag stays False, so the form
                ' still closes.
                rs1.Update()
            End If
            rs1.Close()
            rs1 = Nothing

        Catch
            ' Set before the error is raised so the Closing handler cancels the close.
            bChybaUlozeni = True
            Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            If rs1 IsNot Nothing AndAlso rs1.State = ADODB.ObjectStateEnum.adStateOpen Then
                ' Discards any pending field edits before the recordset is closed.
                If rs1.EditMode <> ADODB.EditModeEnum.adEditNone Then rs1.CancelUpdate()
                rs1.Close()
            End If
        End Try
    End Sub

    Private Function ValidateForm() As Boolean
        Return True
    End Function

    'OK
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes once DialogResult is set, so Close is only called when the form is
        ' modeless. Either way Closing fires and saves the row.
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    'Storno
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        'POKUD JE DIALOG RESULT OK OVERIM PLATNOST VSTUPNICH UDAJU A UPOZORNIM UZIVATELE
        'V PRIPADE chybneho vstupu ZRUSIM ZAVRENI FORMULARE
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.ValidateForm = True Then
                Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End If

        If Me.DialogResult = Windows.Forms.DialogResult.Retry Then
            If Me.ValidateForm = True Then
                Ulozit()
                If bChybaUlozeni Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub BtnPredkontace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnPredkontovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPredkontovat.Click
        ' Nothing happens unless the user answers Yes.
        If MsgBox(Translator.LocalizedStringByKey("<LS:421#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim rs1 As New ADODB.Recordset
        ' Opening an UPDATE statement runs it, which resets the mark to 0 before the payment is
        ' processed again.
        rs1.Open("UPDATE DOKLADY_Uhrady SET UCT_Predkontovano=0 WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs1 = Nothing

        Core.Ucto.Uctovani.DefaultInstance.PreuctovatUhradu(iID)
        ' Reloads the row so the label and accounts show what PreuctovatUhradu left.
        Nacist()
    End Sub

    Private Sub btnNastaveni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastaveni.Click
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_Predkontace, True)
    End Sub
End Class
