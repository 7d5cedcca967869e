' Lets the user view and change the four account fields of one DOKLADY row, picked by the ID
' passed to the constructor. The constructor loads the row into the four account pickers and the
' status label through Nacist. Closing with an OK or Retry result runs ValidateForm, then Ulozit,
' which writes the pickers back and sets UCT_Predkontovano to 1 with the server time and the
' current user. BtnPredkontovat sets the flag to 0, calls Ucto.Uctovani.PreuctovatDoklad for the
' same row and reloads. Every query uses the shared iID.
Imports System.ComponentModel

Public Class Predkontace_Doklad
    ''' <summary>
    ''' Key of the DOKLADY row that every query here filters on; it is set once in the constructor,
    ''' before the first load.
    ''' </summary>
    Private iID As Integer = -1
    Public Sub New(ByVal IDPolozka As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        iID = IDPolozka
        ' Must follow InitializeComponent, because Nacist fills controls that the designer
        ' creates.
        Nacist()
        ' Add any initialization after the InitializeComponent() call.

    End Sub



    Private Sub Nacist()
        Try
            Dim RS As New ADODB.Recordset

            RS.Open("SELECT * from DOKLADY where ID=" + CStr(iID), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If Not RS.EOF Then
                ' Appending an empty string turns a database Null into an empty string before Init
                ' receives it.
                Ucet_Zaklad_MD.Init(RS("UCT_FUcet_MD").Value & "")
                Ucet_Zaklad_DL.Init(RS("UCT_FUcet_DL").Value & "")

                Ucet_DPH_MD.Init(RS("UCT_FUcet_MD_DPH").Value & "")
                Ucet_DPH_DL.Init(RS("UCT_FUcet_DL_DPH").Value & "")

                ' Val reads a Null flag as 0, so it falls to the gray Else branch. A value of 1
                ' shows the stored date and the user's name; a value of 2 shows a fixed second
                ' text.
                If Val(RS("UCT_Predkontovano").Value & "") = 1 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:365#>") & RS("UCT_Predkontovano_Datum").Value & " - " & Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(RS("UCT_Predkontovano_IDUzivatel").Value & "")), "")
                    LblPredkontovano.ForeColor = Color.Crimson
                ElseIf Val(RS("UCT_Predkontovano").Value & "") = 2 Then
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:365#>") & Translator.LocalizedStringByKey("<LS:366#>")
                    LblPredkontovano.ForeColor = Color.Crimson
                Else
                    LblPredkontovano.Text = Translator.LocalizedStringByKey("<LS:367#>")
                    LblPredkontovano.ForeColor = Color.DarkGray
                End If

            End If

            RS.Close()
            RS = Nothing


        Catch
            ' Any failure is reported with this method's name, and the form keeps whatever
            ' controls were filled before the error.
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try

    End Sub

    Private Sub Ulozit()
        Dim RS As New ADODB.Recordset
        Try

            RS.Open("SELECT * from DOKLADY where ID=" + CStr(iID), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' If no row matches, nothing is written and the form still closes without notice.
            If Not RS.EOF Then
                RS("UCT_FUcet_MD").Value = Ucet_Zaklad_MD.Ucet.Ucet
                RS("UCT_FUcet_DL").Value = Ucet_Zaklad_DL.Ucet.Ucet

                RS("UCT_FUcet_MD_DPH").Value = Ucet_DPH_MD.Ucet.Ucet
                RS("UCT_FUcet_DL_DPH").Value = Ucet_DPH_DL.Ucet.Ucet

                ' A save always sets the flag to 1 and stamps the server clock and user ID, so the
                ' next load takes the first label branch.
                RS("UCT_Predkontovano").Value = 1
                RS("UCT_Predkontovano_Datum").Value = DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime
                RS("UCT_Predkontovano_IDUzivatel").Value = CurrentConnection.mdCurrent.User.ID

                RS.Update()
            End If

            RS.Close()
            RS = Nothing

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        Finally
            ' This only matters after a failure: it discards a pending edit, then closes. On
            ' success RS is already Nothing, so the block is skipped.
            If RS IsNot Nothing AndAlso RS.State = ADODB.ObjectStateEnum.adStateOpen Then
                If RS.EditMode <> ADODB.EditModeEnum.adEditNone Then RS.CancelUpdate()
                RS.Close()
            End If
        End Try


    End Sub

    Private Function ValidateForm() As Boolean
        Return True
    End Function

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' On a modal form, setting DialogResult closes it by itself, so Close is called only when
        ' the form is modeless.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Close()
    End Sub

    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving happens here rather than in the buttons, so any close that carries an OK or Retry
    ''' result saves. A False from ValidateForm cancels the close.
    ''' </summary>
    Private Sub Add_Polozka_Zbozi_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If ValidateForm() Then
                Ulozit()
            Else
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

    Private Sub BtnPredkontovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPredkontovat.Click
        If MsgBox(Translator.LocalizedStringByKey("<LS:386#>"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim RS As New ADODB.Recordset
        ' Opening a recordset on an UPDATE just executes the statement. Nacist then shows whatever
        ' state PreuctovatDoklad leaves.
        RS.Open("UPDATE DOKLADY SET UCT_Predkontovano=0 WHERE ID=" + CStr(iID), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        RS = Nothing

        Ucto.Uctovani.PreuctovatDoklad(iID)


        Nacist()
    End Sub



    Private Sub btnNastaveni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastaveni.Click
        ' Nothing on this form is reloaded after the settings window returns.
        Setting.UI.ShowSetting(Setting.Enums.SectionList.UC_Predkontace, True)

    End Sub
End Class
