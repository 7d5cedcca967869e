''' <summary>
''' Edits the two pre-posting accounts (MD and DL) of one item row in DOKLADY_Polozky and shows
''' whether that item has been pre-posted. The constructor stores the item ID and calls Nacist,
''' which fills the account controls and the status label from the row. Closing with OK or Retry
''' runs Ulozit, which writes the accounts back, marks the row as pre-posted by the current user at
''' server time, and sets bUlozeno; if the save fails, the close is cancelled. BtnPredkontovat
''' clears the flag, asks Ucto.Uctovani to repost the item, then reloads the form.
''' </summary>
Public Class Predkontace_PolozkaPrijemky
    ''' <summary>
    ''' Stays -1 until the constructor assigns the item ID; every query on the row filters by this
    ''' value.
    ''' </summary>
    Dim iID As Integer = -1
    ' Set by Ulozit; True only when the save finished without an error.
    Dim bUlozeno As Boolean = False
    Sub New(ByVal IDPolozka As Integer)
        ' Initialize the form.
        MyBase.New()
        Me.InitializeComponent()

        Me.iID = IDPolozka
        ' Nacist must run after InitializeComponent because it writes into the account controls
        ' and the label.
        Me.Nacist()
    End Sub
    Private Sub Nacist()
        Try
            Dim rsDoklady As New ADODB.Recordset
            rsDoklady.Open("SELECT * from DOKLADY_Polozky where ID=" & CStr(Me.iID), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If no row matches, the controls keep their designer state and the label is left
            ' unchanged.
            If rsDoklady.EOF = False Then
                ' Prefixing "" turns a database Null into an empty string before it is passed to
                ' Init.
                Me.Ucet_Zaklad_MD.Init("" & rsDoklady.Fields("UCT_Ucet_PV_MD").Value)
                Me.Ucet_Zaklad_DL.Init("" & rsDoklady.Fields("UCT_Ucet_PV_DL").Value)
                ' Status 1 shows the date and user name; 2 shows the automatic text; any other
                ' value, including Null (Val("") gives 0), shows the gray not-pre-posted text.
                If Val("" & rsDoklady.Fields("UCT_Predkontovano_Sklad").Value) = 1 Then
                    Me.LblPredkontovano.Text = Translator.Translate("Predkontovano") & rsDoklady.Fields("UCT_Predkontovano_Sklad_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val("" & rsDoklady.Fields("UCT_Predkontovano_Sklad_IDUzivatel").Value)), "")
                    Me.LblPredkontovano.ForeColor = Color.Crimson
                ElseIf Val("" & rsDoklady.Fields("UCT_Predkontovano_Sklad").Value) = 2 Then
                    Me.LblPredkontovano.Text = Translator.Translate("Predkontovano") & Translator.Translate("Automaticky")
                    Me.LblPredkontovano.ForeColor = Color.Crimson
                Else
                    Me.LblPredkontovano.Text = Translator.Translate("NEPREDKONTOVANO")
                    Me.LblPredkontovano.ForeColor = Color.DarkGray
                End If
            End If
            rsDoklady.Close()
            rsDoklady = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try

    End Sub
    Private Sub Ulozit()
        ' Reset first so that an exception leaves it False and the Closing handler keeps the form
        ' open.
        Me.bUlozeno = False
        Dim rsDoklady As New ADODB.Recordset
        Try
            rsDoklady.Open("SELECT * from DOKLADY_Polozky where ID=" & CStr(Me.iID), Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' When no row matches, nothing is written, but bUlozeno still becomes True and the
            ' form closes.
            If rsDoklady.EOF = False Then
                rsDoklady.Fields("UCT_Ucet_PV_MD").Value = Me.Ucet_Zaklad_MD.Ucet.Ucet
                rsDoklady.Fields("UCT_Ucet_PV_DL").Value = Me.Ucet_Zaklad_DL.Ucet.Ucet

                ' Saving always records status 1, the manual state that Nacist displays with date
                ' and user.
                rsDoklady.Fields("UCT_Predkontovano_Sklad").Value = 1
                rsDoklady.Fields("UCT_Predkontovano_Sklad_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                rsDoklady.Fields("UCT_Predkontovano_Sklad_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID


                rsDoklady.Update()

            End If
            rsDoklady.Close()
            rsDoklady = Nothing
            ' Reached only when Open, Update and Close all completed without an exception.
            Me.bUlozeno = True
        Catch
            ' The message is captured first because the cleanup calls below could replace Err.
            Dim sChyba As String = Err.Description
            If rsDoklady.State <> ADODB.ObjectStateEnum.adStateClosed Then
                ' A pending edit is cancelled so that the recordset can be closed.
                If rsDoklady.EditMode <> ADODB.EditModeEnum.adEditNone Then rsDoklady.CancelUpdate()
                rsDoklady.Close()
            End If
            rsDoklady = Nothing
            NETCore.UserInterface.UI.RaiseErr(sChyba, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ' Validates the form.
    Private Function ValidateForm() As Boolean
        ' Returns True unconditionally, so OK and Retry always go on to Ulozit.
        Return True
    End Function
    ' The OK button terminates the form and returns DialogResult.OK.
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' A modal form closes once DialogResult is set, so Close is needed only when the form is
        ' shown modeless.
        If Not Me.Modal Then Me.Close()
    End Sub
    Private Sub BtnRetry_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on every close; only OK and Retry save, so Cancel or the window's close box close
    ''' without writing.
    ''' </summary>
    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' If BtnOK was clicked, validate the form.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.ValidateForm() Then

                Me.Ulozit()
                ' A failed save keeps the form open; RaiseErr has already reported the error.
                If Not Me.bUlozeno Then e.Cancel = True
            Else
                ' If invalid, stop the close operation.
                e.Cancel = True
            End If
        End If

        ' If BtnRetry was clicked, validate the form.
        If Me.DialogResult = Windows.Forms.DialogResult.Retry Then
            If Me.ValidateForm() Then
                Me.Ulozit()
                If Not Me.bUlozeno Then e.Cancel = True
            Else
                ' If invalid, stop the close operation.
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub BtnPredkontovat_Click(sender As Object, e As EventArgs) Handles BtnPredkontovat.Click
        If MsgBox(Translator.Translate("P_CHCETE_TYTO_DOKLADY_PREKONTOVAT"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Clears the pre-posted flag before the repost; the UPDATE is executed through
        ' Recordset.Open and returns no rows.
        Dim sSQL As String = "UPDATE DOKLADY_Polozky SET UCT_Predkontovano_Sklad=0 WHERE ID=" & CStr(Me.iID)
        Dim rsDoklady As New ADODB.Recordset
        rsDoklady.Open(sSQL, Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rsDoklady = Nothing

        Ucto.Uctovani.PreuctovatPolozku(Me.iID)
        ' Reloads the row so that the label shows the status left by PreuctovatPolozku.
        Me.Nacist()
    End Sub

    Private Sub btnNastaveni_Click(sender As Object, e As EventArgs) Handles btnNastaveni.Click
        ' Opens the UC_Predkontace settings section.
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_Predkontace, True)
    End Sub
End Class
