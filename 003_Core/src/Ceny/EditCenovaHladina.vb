' A dialog that edits one row of GLOBAL_CenoveHladiny, chosen by the ID passed to the constructor.
' The constructor loads the name, rabat percentage and reference flag into the controls through a
' SqlClient reader. When the form closes with OK, FormClosing validates the name and then saves
' through an ADODB recordset, keeping the form open if either step fails. Any other close in
' add-new mode deletes the row. Errors go to the event log or to a message box, depending on the
' user's interface type.
Namespace Ceny
Public Class EditCenovaHladina
    ''' <summary>
    ''' Key of the edited row, used by load, save and delete; the constructor always overwrites the
    ''' -1.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False
    ''' <summary>
    ''' Set by Ulozit when saving throws; FormClosing reads it right after the call to keep the
    ''' dialog open.
    ''' </summary>
    Dim bChybaUlozeni As Boolean = False

    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
        InitializeComponent()
        iID = ID
        Me.AddNewMode = AddNewMode
        ' Runs after InitializeComponent because it writes into the controls.
        Nacist()
    End Sub

    Private Sub Nacist()
        Dim odb As New SqlClient.SqlCommand
        Dim Rsc As SqlClient.SqlDataReader
        Try
            odb.CommandText = "SELECT * from GLOBAL_CenoveHladiny where ID=" & iID
            odb.Connection = NETCore.Database.Connection
            Rsc = odb.ExecuteReader
            If Rsc.Read Then
                TxtHladina.Text = Trim(Rsc("Nazev") & "")
                nm_Rabat.Value = NETCore.Database.cSysnum(Rsc("Rabat_Procenta") & "")

                ' Row ID 0 gets a locked rabat field and an explanatory info text.
                If iID = 0 Then
                    nm_Rabat.Enabled = False
                    InfoLabel1.SetInfoText(Translator.LocalizedStringByKey("<LS:14#>"), Me.Height)
                Else
                    nm_Rabat.Enabled = True
                End If

                ' Only a stored value of 1 checks the box; 0, 2 or an empty value (Val gives 0)
                ' leave it unchecked.
                chkReferencni.Checked = IIf(Val(Rsc("Referencni") & "") = 1, True, False)
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            NETCore.Database.Close(Rsc, odb)
        End Try
    End Sub

    Public Sub Ulozit()
        bChybaUlozeni = False
        Dim oRs As New ADODB.Recordset
        Try
            oRs.Open("SELECT * from GLOBAL_CenoveHladiny where ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' When no row matches, nothing is written and no error flag is set, so the dialog
            ' closes as if saved.
            If Not oRs.EOF Then
                oRs.Fields("Nazev").Value = TxtHladina.Text
                oRs.Fields("Rabat_Procenta").Value = nm_Rabat.Value
                ' Mirrors the load mapping, storing 1 or 0.
                oRs.Fields("Referencni").Value = IIf(chkReferencni.Checked = True, 1, 0)
                oRs.Update()
            End If

            oRs.Close()
            oRs = Nothing
        Catch ex As Exception
            bChybaUlozeni = True
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Reached with an open recordset only after an exception, since the normal path closes
            ' it and sets oRs to Nothing; a pending edit is cancelled first so partial field
            ' values are not kept.
            If oRs IsNot Nothing AndAlso oRs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If oRs.EditMode <> ADODB.EditModeEnum.adEditNone Then oRs.CancelUpdate()
                oRs.Close()
            End If
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Function ValidateForm() As Boolean
        ' A name of only spaces counts as empty.
        If Trim(TxtHladina.Text) = "" Then
            MsgBox(Translator.LocalizedStringByKey("<LS:15#>"), MsgBoxStyle.Information)
            TxtHladina.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub EditCenovaHladina_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        With DialogResult()
            ' On OK, a failed validation or save sets e.Cancel so the user can correct the input;
            ' any other result falls to Case Else.
            Select Case DialogResult
                Case Windows.Forms.DialogResult.OK
                    If ValidateForm() Then
                        Ulozit()
                        If bChybaUlozeni Then e.Cancel = True
                    Else
                        e.Cancel = True
                    End If
                Case Else

                    ' Only in add-new mode does closing without OK remove the row the dialog was
                    ' opened on.
                    If AddNewMode Then
                        DeleteOnCancelNew()
                    End If

            End Select
        End With
    End Sub

    Private Sub DeleteOnCancelNew()
        Database.RecordControl.DefaultInstance.DeleteRecord("GLOBAL_CenoveHladiny", iID, False, "Opravdu odstranit vybraný záznam?")
    End Sub

End Class
End Namespace
